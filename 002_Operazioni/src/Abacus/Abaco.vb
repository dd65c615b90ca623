' Draws an abacus onto a caller's Graphics surface: a brown frame, two vertical rods, a base
' decoration chosen by the abacus number, and coloured beads stacked up each rod. Abaco.DaiAbaco
' lays out the frame and rods, then passes each bead's position to a new Pallino, which paints one
' filled ellipse. Every coordinate is an offset from the caller's x, y, so several abacuses can be
' placed side by side by varying those.
Imports System.Drawing


Namespace Abacus

Public Class Abaco
    Dim NomFilR, NomFilL As String
#Region "codice disegna"
    Sub DaiAbaco(ByVal g As Graphics, ByVal color1 As Color, ByVal NumPalLeft As Integer, ByVal NumPalRight As Integer, ByVal NumAbaco As Integer, ByVal x As Integer, ByVal y As Integer)
        Dim i, a As Integer
        Dim arcobaleno As System.Random
        Dim p As Pen
        Dim Rhand, LHand As Bitmap
        Dim Rblack, LBlack, RectAba As Rectangle
        Dim pal1, pal2 As Pallino
        Dim RectAsta1, rectAsta2 As Rectangle
        Dim NumPR, NumPL As Integer

        p = New Pen(Color.Black)
        Rhand = New Bitmap(System.Environment.CurrentDirectory + "/files/images/RHand.png")
        LHand = New Bitmap(System.Environment.CurrentDirectory + "/files/images/LHand.png")

        LBlack = New Rectangle(x, y + 5, 40, 45)
        Rblack = New Rectangle(x + 60, y + 5, 26, 45)
        p.Width = 5

        g.DrawRectangle(Pens.Brown, New Rectangle(x, y, 90, 50)) 'disegno Abaco e i suoi requisiti
        ' Each rod rises above the frame top by 10 pixels for every step beyond the first. For
        ' example, NumAbaco 3 gives 20-pixel rods at x+20 and x+70.
        g.DrawLine(p, x + 70, y, x + 70, y - 10 * (NumAbaco - 1))
        g.DrawLine(p, x + 20, y, x + 20, y - 10 * (NumAbaco - 1))
        Select Case NumAbaco
            Case 5
                g.DrawImage(LHand, LBlack)
                g.DrawImage(Rhand, Rblack)
            Case Else
                For i = 1 To NumAbaco
                    ' Stacks NumAbaco small squares down the left side, shifted by 8-NumAbaco. For
                    ' NumAbaco 3 they sit at y+11, y+17 and y+23.
                    RectAba = New Rectangle(x + 15, y + 6 * i + (8 - NumAbaco), 6, 6)
                    g.DrawRectangle(Pens.BlueViolet, RectAba)
                    g.FillRectangle(Brushes.BurlyWood, RectAba)
                Next
                RectAba = New Rectangle(x + 65, y + 15, 6, 6)
                g.DrawRectangle(Pens.BlueViolet, RectAba)
                g.FillRectangle(Brushes.BurlyWood, RectAba)
        End Select
        For i = 0 To 1
            If i = 0 Then
                For NumPL = 1 To NumPalLeft
                    pal1 = New Pallino()
                    ' Beads are 20 pixels wide, so x+10 centres them on the left rod at x+20. Each
                    ' bead sits 10 pixels above the previous one.
                    pal1.DaiPallino(g, color1, x + 10, y - 10 * NumPL)
                Next
            Else
                For NumPR = 1 To NumPalRight
                    pal2 = New Pallino()
                    pal2.DaiPallino(g, color1, x + 60, y - 10 * NumPR)
                Next
            End If

        Next
    End Sub
#End Region


End Class

Public Class Pallino

    Sub DaiPallino(ByVal g As Graphics, ByVal color1 As Color, ByVal x As Integer, ByVal y As Integer)
        Dim pb As Brush

        pb = New SolidBrush(color1)
        g.DrawEllipse(Pens.Black, New Rectangle(x, y, 20, 10)) 'disegno Pallino e i suoi requisiti
        g.FillEllipse(pb, New Rectangle(x, y, 20, 10))
        pb.Dispose()

    End Sub

End Class
End Namespace
