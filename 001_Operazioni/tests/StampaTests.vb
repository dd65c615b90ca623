''' <summary>
''' Index 2 opens the preview and index 3 the print dialog, which is closed with OK. The print must
''' write exactly one new PDF. A preview after the print must write none in five seconds and show a
''' mostly white page.
''' </summary>
Public Class StampaTests

    <Fact>
    Public Sub Stampa_TraDueAnteprimeDalDialogoAllaStampantePdf()
        Using New Ambiente()
            Using f As DataForm1 = Ambiente.Avvia()
                Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 2))
                Assert.Equal(1, Ambiente.NuoviPdf(Sub() Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 3), DialogResult.OK)))
                ' After the print the preview shows the sheet's white page, and prints nothing.
                Assert.Equal(0, Ambiente.NuoviPdf(Sub() Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 2)), 5))
                Assert.True(Ambiente.Conta(Ambiente.Vista, Color.White) > 5000, "pagina")
            End Using
        End Using
    End Sub
End Class
