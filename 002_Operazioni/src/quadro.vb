Imports System.Drawing
Public Class quadro
    ''' <summary>
    ''' One day of the week sheets: a 15-pixel square at x, y with numero written in it.
    ''' </summary>
    Public Sub DaiQuadro(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal numero As Integer)
        Dim rettangolo As New Rectangle(x, y, 15, 15)
        g.FillRectangle(Brushes.LightYellow, rettangolo)
        g.DrawRectangle(Pens.Black, rettangolo)
        g.DrawString(CStr(numero), New Font("Arial", 6), Brushes.Black, x + 1, y + 2)
    End Sub

End Class
