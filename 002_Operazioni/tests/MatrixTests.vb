Imports Operazioni.Matrix

''' <summary>
''' Six picks of Rmnd from 1 to 9 on one flag array must all differ, lie in range, and leave exactly
''' six flags set.
''' </summary>
Public Class MatrixTests

    <Fact>
    Public Sub Rmnd_SeiNumeriDiversiSegnati()
        Dim segnati(20) As Boolean
        Dim usciti As New List(Of Integer)
        For volta As Integer = 1 To 6
            usciti.Add(Rmnd(1, 10, segnati))
        Next
        Assert.Equal(6, usciti.Distinct().Count())
        For Each numero As Integer In usciti
            Assert.InRange(numero, 1, 9)
            Assert.True(segnati(numero))
        Next
        Assert.Equal(6, segnati.Count(Function(s) s))
    End Sub
End Class
