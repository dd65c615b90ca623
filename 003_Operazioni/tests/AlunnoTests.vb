''' <summary>
''' Saves two pupils with a different item ticked on each. It then loads them in a new window and
''' checks that the item check boxes change with the current record.
''' </summary>
Public Class AlunnoTests

    <Fact>
    Public Sub CaricaDatabase_LeCaselleDegliItemSeguonoIlRecord()
        Using New Ambiente()
            Using f As New DataForm1()
                Dim righe As DataRowCollection = f.objopeSet.Tables("OpeAlunni").Rows
                ' Rows.Add returns the new row, so one item is set on it directly; the other nine
                ' keep their False default.
                righe.Add(Nothing, 2, "Rossi", "Anna")("item3") = True
                righe.Add(Nothing, 4, "Verdi", "Luca")("item10") = True
                f.UpdateDataSet()
            End Using
            Using f As DataForm1 = Ambiente.Avvia()
                f.Button4.PerformClick()
                Assert.True(f.edititem3.Checked)
                Assert.False(f.edititem10.Checked)
                f.btnNavNext.PerformClick()
                Assert.Equal("Verdi", f.editCognome.Text)
                Assert.False(f.edititem3.Checked)
                Assert.True(f.edititem10.Checked)
            End Using
        End Using
    End Sub
End Class
