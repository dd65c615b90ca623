Imports System.Drawing.Printing
Imports System.IO

Public Class StampaTests

    <Fact>
    Public Sub Stampa_ApreIlDialogoEStampaUnPdf()
        Dim cartella As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(cartella)
        Dim prima As Integer = Directory.GetFiles(cartella, "*.pdf").Length
        Using New Ambiente()
            Using f As DataForm1 = Ambiente.Avvia()
                Assert.NotNull(Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 3)))
                Dim documento As PrintDocument = Ambiente.Documento(f, "Item_1")
                documento.PrintController = New StandardPrintController()
                documento.Print()
            End Using
        End Using
        Dim attesa As Stopwatch = Stopwatch.StartNew()
        Do While Directory.GetFiles(cartella, "*.pdf").Length = prima AndAlso attesa.Elapsed.TotalSeconds < 60
            Threading.Thread.Sleep(500)
        Loop
        Assert.Equal(prima + 1, Directory.GetFiles(cartella, "*.pdf").Length)
    End Sub
End Class
