Imports System.Drawing
Public Class Byte_4
    Public Sub DaiByte(ByVal g As Graphics, ByVal Num As Integer, ByVal x As Integer, ByVal y As Integer)
        Dim Binario(3) As Boolean
        Dim pos As Integer = 0
        Dim Acdbo, Acdbo2 As Rectangle
        Dim numApp As Integer = Num
        Dim i As Integer
        Dim pe As Brush
        Dim pent1, pent2 As Rectangle
        Dim bc As Drawing2D.LinearGradientBrush
        Dim VeroFalso As Boolean = True
        Acdbo = New Rectangle(x, y, 200, 10)
        pe = Brushes.BurlyWood
        g.DrawRectangle(Pens.Maroon, Acdbo)
        g.FillRectangle(Brushes.BurlyWood, Acdbo)
        pos = 0
        For i = 0 To 3
            Binario(i) = False
        Next
        ' Builds the bits with the lowest at index 0. For example, 6 gives indexes 1 and 2 set,
        ' which is 110.
        Do While True
            If numApp Mod 2 = 1 Then
                Binario(pos) = True
                numApp = numApp - 1
            End If
            ' The value was made even just before, so halving with / always gives a whole number.
            numApp = numApp / 2
            pos = pos + 1
            If numApp = 1 Then
                Binario(pos) = True
                Exit Do
            End If
            If numApp <= 1 Then Exit Do
        Loop
        Acdbo = New Rectangle(x, y, 15, 15)
        bc = New Drawing2D.LinearGradientBrush(Acdbo, Color.Wheat, Color.Black, 1)
        pe = bc
        For i = 0 To 3
            ' Bulbs are placed right to left, so bit 0 is the rightmost one at x+160.
            pent1 = New Rectangle(x + 200 - 40 * (i + 1), y - 30, 25, 25)
            g.DrawEllipse(Pens.Black, pent1)
            If Binario(i) = VeroFalso Then
                g.FillEllipse(Brushes.Yellow, pent1)
            End If
            g.DrawRectangle(Pens.Black, x + 202 - 40 * (i + 1), y - 10, 21, 10)
            g.FillRectangle(pe, x + 202 - 40 * (i + 1), y - 10, 21, 10)

        Next
        bc.Dispose()
    End Sub

End Class
