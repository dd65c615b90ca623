Imports System.IO

''' <summary>
''' Checks the pupils' records across the main window and the grid window. Each test gets its own
''' Ambiente folder and seeds pupils with SalvaAlunni, which goes through the program's own DataSet
''' and adapter. It then clicks the windows' buttons and reads the bound fields. Saving in one
''' window and loading in a new one shows what really reached the store.
''' </summary>
Public Class DataBaseTests

    <Fact>
    Public Sub Avvio_MostraLaScuolaSalvata()
        Using New Ambiente()
            ' The institution's name is read from files/istituzione at start-up, so the file is
            ' written before the window is made.
            File.WriteAllText("files/istituzione", "Scuola Rodari")
            Using f As DataForm1 = Ambiente.Avvia()
                Assert.Equal(Programma.Titolo, f.Text)
                Assert.Equal("Scuola Rodari", f.EditIstituzione.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CaricaDatabase_VuotoDice0di0()
        Using New Ambiente()
            Using f As DataForm1 = Ambiente.Avvia()
                f.Button4.PerformClick()
                ' With no rows the position label still reads "0 di  0", with two spaces before
                ' the total.
                Assert.Equal("0 di  0", f.lblNavLocation.Text)
                Assert.Null(f.Button4.Image)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CaricaDatabase_ENavigazione()
        Using New Ambiente()
            Ambiente.SalvaAlunni("Rossi", "Bianchi", "Verdi")
            Using f As DataForm1 = Ambiente.Avvia()
                f.Button4.PerformClick()
                ' Rows come back in the order saved, so Rossi is first, with the class 3 and the
                ' name "NomeRossi" that SalvaAlunni gave it.
                Assert.Equal("1 di  3", f.lblNavLocation.Text)
                Assert.Equal("Rossi", f.editCognome.Text)
                Assert.Equal("NomeRossi", f.editNome.Text)
                Assert.Equal("3", f.editClasse.Text)
                ' Prev on the first record and Next on the last leave the position as it was, so
                ' navigation stops at both ends.
                f.btnNavPrev.PerformClick()
                Assert.Equal("1 di  3", f.lblNavLocation.Text)
                f.btnNavNext.PerformClick()
                Assert.Equal("2 di  3", f.lblNavLocation.Text)
                Assert.Equal("Bianchi", f.editCognome.Text)
                f.btnLast.PerformClick()
                Assert.Equal("3 di  3", f.lblNavLocation.Text)
                Assert.Equal("Verdi", f.editCognome.Text)
                f.btnNavNext.PerformClick()
                Assert.Equal("3 di  3", f.lblNavLocation.Text)
                f.btnNavFirst.PerformClick()
                Assert.Equal("Rossi", f.editCognome.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Griglia_AggiornaEAnnulla()
        Using New Ambiente()
            Ambiente.SalvaAlunni("Rossi", "Bianchi")
            Using f As DataForm1 = Ambiente.Avvia()
                ' Button1 opens DataForm2 as a modal window, which Dialogo closes with Cancel and
                ' returns.
                Assert.IsType(Of DataForm2)(Ambiente.Dialogo(AddressOf f.Button1.PerformClick))
            End Using
            Using g As New DataForm2()
                g.Show()
                ' The grid fills the window below the buttons, 35 pixels under them.
                Assert.Equal(g.Panel1.Bottom + 35, g.grdOpeAlunni.Top)
                Ambiente.Clicca(g, Programma.Carica)
                Dim righe As DataRowCollection = g.objopeSet.Tables("OpeAlunni").Rows
                Assert.Equal(2, righe.Count)
                ' The edit, the delete and the insert all wait in the DataSet and reach the store
                ' together when Aggiorna is clicked.
                righe(0)("Cognome") = "Rossini"
                righe(0)("item2") = True
                righe(1).Delete()
                righe.Add(Nothing, 4, "Neri", "Anna")
                Ambiente.Clicca(g, Programma.Aggiorna)
                ' A change made after the update is dropped by Annulla, which brings back the
                ' value last saved.
                righe(0)("Cognome") = "Mai salvato"
                Ambiente.Clicca(g, Programma.Annulla)
                Assert.Equal("Rossini", righe(0)("Cognome"))
            End Using
            Using f As DataForm1 = Ambiente.Avvia()
                f.Button4.PerformClick()
                ' A new window sees only what was saved: Bianchi deleted, Rossini first with item2
                ' ticked, then Neri.
                Assert.Equal("1 di  2", f.lblNavLocation.Text)
                Assert.Equal("Rossini", f.editCognome.Text)
                Assert.True(CBool(f.objopeSet.Tables("OpeAlunni").Rows(0)("item2")))
                f.btnNavNext.PerformClick()
                Assert.Equal("Neri", f.editCognome.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Griglia_RigaCambiataAltroveMostraErrore()
        Using New Ambiente()
            Ambiente.SalvaAlunni("Rossi")
            Using g As New DataForm2(), f As DataForm1 = Ambiente.Avvia()
                g.Show()
                Ambiente.Clicca(g, Programma.Carica)
                f.Button4.PerformClick()
                ' f saves a change to the row after g loaded it, so g's copy no longer matches the
                ' store and g's update throws DBConcurrencyException.
                f.objopeSet.Tables("OpeAlunni").Rows(0)("Nome") = "Luca"
                f.UpdateDataSet()
                g.objopeSet.Tables("OpeAlunni").Rows(0)("Nome") = "Marco"
                Assert.Throws(Of DBConcurrencyException)(AddressOf g.UpdateDataSet)
                ' Through the Aggiorna button the same failure opens a modal window instead of
                ' reaching the caller.
                Assert.NotNull(Ambiente.Dialogo(Sub() Ambiente.Clicca(g, Programma.Aggiorna)))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Istituzione_SalvataAllUscitaDalCampo()
        Using New Ambiente()
            Using f As DataForm1 = Ambiente.Avvia()
                f.EditIstituzione.Text = "  Scuola Collodi "
                ' OnLeave is invoked as leaving the field does, and the name is saved trimmed, as
                ' the next window's "Scuola Collodi" shows.
                GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.EditIstituzione, {EventArgs.Empty})
            End Using
            Using f As DataForm1 = Ambiente.Avvia()
                Assert.Equal("Scuola Collodi", f.EditIstituzione.Text)
                ' Without the files folder the name is saved all the same.
                Directory.Delete("files", True)
                f.EditIstituzione.Text = "Scuola Verga"
                GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.EditIstituzione, {EventArgs.Empty})
                ' The file can be read back only because saving made the files folder again.
                Assert.Equal("Scuola Verga", File.ReadAllText("files/istituzione"))
            End Using
        End Using
    End Sub
End Class
