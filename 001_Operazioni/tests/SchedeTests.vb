Imports System.Drawing.Printing
Imports System.IO

Public Class SchedeTests

    Private Shared Function Avvia(ByVal item As Integer) As DataForm1
        Dim f As DataForm1 = Ambiente.Avvia()
        CType(f.GroupBox3.Controls("RadioButton" & item), RadioButton).PerformClick()
        Return f
    End Function

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub GeneraScheda_DisegnaNelRiquadro(ByVal item As Integer)
        Using New Ambiente()
            Using f As DataForm1 = Avvia(item)
                Ambiente.Premi(f.ToolBar1, 1)
                Dim schermo As Bitmap = Ambiente.Schermo(f.RTB)
                Assert.True(Ambiente.Conta(schermo, Color.Blue) > 1000, "griglia")
                Assert.True(Ambiente.Conta(schermo, Color.Red) > 0, "intestazione")
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub Anteprima_MostraLaSchedaScelta(ByVal item As Integer)
        Using New Ambiente()
            Using f As DataForm1 = Avvia(item)
                Dim anteprima As Form = Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 2))
                Dim documento As PrintDocument = Ambiente.Documento(f, "Item_" & item)
                Assert.Same(documento, CType(anteprima, PrintPreviewDialog).Document)
                Dim pagine As List(Of Bitmap) = Ambiente.Pagine(documento)
                Assert.Equal(1, pagine.Count)
                Assert.True(Ambiente.Conta(pagine(0), Color.Blue) > 1000, "griglia")
                Assert.True(Ambiente.Conta(pagine(0), Color.Green) > 0, "lettere e numeri")
                Assert.True(Ambiente.Conta(pagine(0), Color.Red) > 0, "intestazione")
                Assert.True(Ambiente.Conta(pagine(0), Color.FromArgb(192, 192, 192)) > 0, "figure")
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Intestazione_AlunnoCaricatoOLineaVuota()
        Using New Ambiente()
            File.WriteAllText("files/istituzione", "Scuola Rodari")
            Ambiente.SalvaAlunni("Rossi")
            Using f As DataForm1 = Avvia(1)
                Assert.StartsWith("Nome:____", f.Intestazione())
                f.Button4.PerformClick()
                Assert.StartsWith("Rossi NomeRossi ", f.Intestazione())
                Assert.EndsWith("**Scuola Rodari**", f.Intestazione())
            End Using
        End Using
    End Sub
End Class
