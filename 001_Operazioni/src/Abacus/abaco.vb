' Draws one abacus rod: a brown-outlined, wood-coloured 60-by-10 base at (x, y), a thick black rod
' rising 90 pixels from the base's top edge, and a stack of beads drawn by Pallino. The caller
' supplies the Graphics and the colour on each call.
Imports System
Imports System.ComponentModel.CategoryAttribute
Imports System.ComponentModel.DefaultValueAttribute
Imports System.ComponentModel.DescriptionAttribute
Imports System.Drawing
Imports System.Drawing.BufferedGraphics
Imports System.Drawing.Color
Imports System.Drawing.BufferedGraphicsContext
Imports System.Drawing.Icon
Imports System.Drawing.Image
Imports System.Drawing.Point
Imports System.Drawing.Rectangle
Imports System.Drawing.Size
Imports System.Drawing.SystemColors
Imports System.Drawing.SystemFonts
Imports System.Drawing.SystemIcons
Imports System.Drawing.Text.TextRenderingHint
Imports System.Windows.Forms
Namespace Abacus
Public Class Abaco
    Dim Grafico As Graphics
    Public Sub New()


    End Sub
    Public Sub DaiAbaco(ByVal g As Graphics, ByVal color1 As Color, ByVal Num_Palline As Integer, ByVal x As Integer, ByVal y As Integer)


        Dim i As Integer
        Dim p As New Pen(Color.Black)
        p.Width = 5.0F

        g.DrawRectangle(System.Drawing.Pens.Brown, New Rectangle(x, y, 60, 10))
        g.FillRectangle(Brushes.BurlyWood, New Rectangle(x, y, 60, 10))
        ' The rod sits at the middle of the 60-pixel base and ends at y-90, so nine 10-pixel beads
        ' fill it exactly.
        g.DrawLine(p, x + 30, y, x + 30, y - 90)
        For i = 0 To Num_Palline - 1
            Dim PA As New Pallino
            ' Bead i starts at y-10(i+1), with its 20-pixel width centred on the rod: i=2 spans
            ' y-30 to y-20. A count of zero or less draws no beads.
            PA.DaiPallino(g, color1, x + 20, y - 10 * (i + 1))
        Next
        p.Dispose()
    End Sub
End Class
End Namespace
