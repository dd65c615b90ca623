Public Class StampaTests

    <Fact>
    Public Sub Stampa_DopoLAnteprimaDalDialogoAllaStampantePdf()
        Using New Ambiente()
            Using f As DataForm1 = Ambiente.Avvia()
                Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 2))
                Assert.Equal(1, Ambiente.NuoviPdf(Sub() Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 3), DialogResult.OK)))
            End Using
        End Using
    End Sub
End Class
