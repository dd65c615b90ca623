' Draws one abacus bead as a 20-by-10 ellipse whose bounding box starts at (x, y), first outlined
' in black and then filled with the given colour.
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
Public Class Pallino
    Public Sub New()

    End Sub
    Public Sub DaiPallino(ByVal g As Graphics, ByVal color1 As Color, ByVal x As Integer, ByVal y As Integer)
        ' The brush is made on each call because only the colour varies, and it is disposed once
        ' the fill is done.
        Dim brush1 As New SolidBrush(color1)
        ' The ellipse covers x to x+20 and y to y+10, so beads placed 10 pixels apart touch
        ' without overlapping.
        g.DrawEllipse(System.Drawing.Pens.Black, New Rectangle(x, y, 20, 10))
        g.FillEllipse(brush1, New Rectangle(x, y, 20, 10))
        brush1.Dispose()
    End Sub
End Class
End Namespace
