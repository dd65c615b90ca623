Imports System.IO

''' <summary>
''' Checks the sheets of Items 1 and 2, both as Genera scheda draws them on screen and as Anteprima
''' renders them. Each check counts pixels of the colours the drawing uses. The header text is
''' checked with and without a loaded pupil.
''' </summary>
Public Class SchedeTests

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub GeneraScheda_DisegnaNelRiquadro(ByVal item As Integer)
        Using New Ambiente()
            Using f As DataForm1 = Ambiente.Avvia(item)
                ' As large as the screen, as the maximized window is, so that the instructions below
                ' the grid are in view.
                f.Bounds = Screen.PrimaryScreen.Bounds
                Application.DoEvents()
                ' Toolbar button 1 is Genera scheda, which draws into RTB; Schermo then copies
                ' that area from the screen, so the window must be in view.
                Ambiente.Premi(f.ToolBar1, 1)
                Dim schermo As Bitmap = Ambiente.Schermo(f.RTB)
                Assert.True(Ambiente.Conta(schermo, Color.Blue) > 1000, "griglia")
                Assert.True(Ambiente.Conta(schermo, Color.Red) > 0, "intestazione")
                ' Below the grid each of the seven instructions fills a band of rows of its own, apart
                ' from the next by some rows with no blue.
                Dim righe As Integer = 0
                ' vuote starts at 5 so that the first blue row opens a band; later a band counts
                ' only after five or more rows with no blue. For example, two lines three rows
                ' apart count as one band.
                Dim vuote As Integer = 5
                For y As Integer = 635 To schermo.Height - 1
                    If Ambiente.Conta(schermo.Clone(New Rectangle(0, y, schermo.Width, 1), schermo.PixelFormat), Color.Blue) > 0 Then
                        If vuote >= 5 Then righe += 1
                        vuote = 0
                    Else
                        vuote += 1
                    End If
                Next
                Assert.Equal(7, righe)
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub Anteprima_MostraLaSchedaScelta(ByVal item As Integer)
        Using New Ambiente()
            Using f As DataForm1 = Ambiente.Avvia(item)
                ' The preview must be of the Item_n document and fit on one page; each colour must
                ' appear, and blue more than 1000 times.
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
                ' Before any pupil is loaded the header opens with a blank Nome line. After
                ' Button4 loads Rossi it opens with surname and name and ends with the institution
                ' between double asterisks.
                Assert.StartsWith("Nome:____", f.Intestazione())
                f.Button4.PerformClick()
                Assert.StartsWith("Rossi NomeRossi ", f.Intestazione())
                Assert.EndsWith("**Scuola Rodari**", f.Intestazione())
            End Using
        End Using
    End Sub
End Class
