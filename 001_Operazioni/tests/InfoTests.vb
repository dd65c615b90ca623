''' <summary>
''' MenuItem2 of the main window opens Form2 as a modal window, which Dialogo closes.
''' </summary>
Public Class InfoTests

    <Fact>
    Public Sub Info_ApreLaFinestra()
        Using New Ambiente()
            Using f As DataForm1 = Ambiente.Avvia()
                Assert.IsType(Of Form2)(Ambiente.Dialogo(AddressOf f.MenuItem2.PerformClick))
            End Using
        End Using
    End Sub
End Class
