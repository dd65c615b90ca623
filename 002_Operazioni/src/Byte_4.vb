' Shows a number as four light bulbs over a 200-pixel bar, lighting each bulb whose binary digit
' is 1. DaiByte first splits Num into the Binario flags, least significant bit first, then draws
' one bulb and gradient socket per bit.
Imports System.Drawing
Public Class Byte_4
    Public Sub DaiByte(ByVal g As Graphics, ByVal Num As Integer, ByVal x As Integer, ByVal y As Integer)
        Dim Binario(3) As Boolean
        Dim pos As Integer = 0
        Dim rettangolo As Rectangle
        Dim numApp As Integer = Num
        Dim i As Integer
        Dim lampadina As Rectangle
        Dim bc As Drawing2D.LinearGradientBrush
        rettangolo = New Rectangle(x, y, 200, 10)
        g.DrawRectangle(Pens.Maroon, rettangolo)
        g.FillRectangle(Brushes.BurlyWood, rettangolo)
        pos = 0
        For i = 0 To 3
            Binario(i) = False
        Next
        ' Extracts bits by repeated halving; subtracting the odd bit first keeps each division
        ' exact. Num 6 sets Binario(1) and Binario(2), which is 0110.
        Do While True
            If numApp Mod 2 = 1 Then
                Binario(pos) = True
                numApp = numApp - 1
            End If
            numApp = numApp / 2
            pos = pos + 1
            If numApp = 1 Then
                Binario(pos) = True
                Exit Do
            End If
            If numApp <= 1 Then Exit Do
        Loop
        rettangolo = New Rectangle(x, y, 15, 15)
        bc = New Drawing2D.LinearGradientBrush(rettangolo, Color.Wheat, Color.Black, 1)
        For i = 0 To 3
            ' Bit 0 lands at x+160 and bit 3 at x+40, so the most significant bulb is leftmost.
            lampadina = New Rectangle(x + 200 - 40 * (i + 1), y - 30, 25, 25)
            g.DrawEllipse(Pens.Black, lampadina)
            If Binario(i) Then
                g.FillEllipse(Brushes.Yellow, lampadina)
            End If
            g.DrawRectangle(Pens.Black, x + 202 - 40 * (i + 1), y - 10, 21, 10)
            g.FillRectangle(bc, x + 202 - 40 * (i + 1), y - 10, 21, 10)

        Next
        bc.Dispose()
    End Sub

End Class
