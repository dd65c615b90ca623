Imports System.IO

Public Class SchedeTests

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub GeneraScheda_DisegnaNelRiquadro(ByVal item As Integer)
        Using New Ambiente()
            Using f As DataForm1 = Ambiente.Avvia(item)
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
            Using f As DataForm1 = Ambiente.Avvia(item)
                Dim pagina As Bitmap = Ambiente.Anteprima(f, item)
                Assert.True(Ambiente.Conta(pagina, Color.Blue) > 1000, "griglia")
                Assert.True(Ambiente.Conta(pagina, Color.Green) > 0, "lettere e numeri")
                Assert.True(Ambiente.Conta(pagina, Color.Red) > 0, "intestazione")
                Assert.True(Ambiente.Conta(pagina, Color.FromArgb(192, 192, 192)) > 0, "figure")
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Intestazione_AlunnoCaricatoOLineaVuota()
        Using New Ambiente()
            File.WriteAllText("files/istituzione", "Scuola Rodari")
            Ambiente.SalvaAlunni("Rossi")
            Using f As DataForm1 = Ambiente.Avvia(1)
                Assert.StartsWith("Nome:____", f.Intestazione())
                f.Button4.PerformClick()
                Assert.StartsWith("Rossi NomeRossi ", f.Intestazione())
                Assert.EndsWith("**Scuola Rodari**", f.Intestazione())
            End Using
        End Using
    End Sub
End Class
