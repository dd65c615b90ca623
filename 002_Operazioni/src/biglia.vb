' Paints a 15-pixel marble at x, y, shading from a random colour to wheat.
Imports System.Drawing
Public Class biglia
    Public Sub DaiBiglia(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer)
        Dim p As Pen
        Dim rettangolo As Rectangle
        Dim colore1 As Color
        Dim bc As Drawing2D.LinearGradientBrush
        p = New Pen(Color.Black)
        ' Rnd is below 1, so red stays within 0–99 and the other channels within 0–255.
        colore1 = Color.FromArgb(Rnd() * 99, Rnd() * 255, Rnd() * 255)
        rettangolo = New Rectangle(x, y, 15, 15)
        bc = New Drawing2D.LinearGradientBrush(rettangolo, colore1, Color.Wheat, 3)
        g.DrawEllipse(p, rettangolo)
        g.FillEllipse(bc, rettangolo)
        p.Dispose()
        bc.Dispose()
    End Sub

End Class
