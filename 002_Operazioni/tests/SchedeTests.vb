Imports Operazioni.Abacus

''' <summary>
''' Checks all ten sheets of this program, then its drawing classes. On screen and in the preview,
''' each sheet must show the red header and every colour Segni lists for it. Byte_4 and Abaco are
''' drawn on a white bitmap and read back pixel by pixel.
''' </summary>
Public Class SchedeTests

    ''' <summary>
    ''' What each kind of sheet must show besides its header: the abacus frame (Brown), the hands of
    ''' base 5 (their placeholder is DarkGray), the days (LightYellow), the bulbs' bar (BurlyWood).
    ''' </summary>
    Private Shared ReadOnly Segni As New Dictionary(Of Integer, Color()) From {
        {1, {Color.Brown, Color.DarkGray}}, {2, {Color.Brown, Color.DarkGray}},
        {3, {Color.Brown}}, {4, {Color.Brown}}, {5, {Color.Brown}}, {6, {Color.Brown}},
        {7, {Color.Brown, Color.LightYellow}}, {8, {Color.Brown, Color.LightYellow}},
        {9, {Color.BurlyWood}}, {10, {Color.BurlyWood}}}

    ''' <summary>
    ''' Each colour needs just one pixel to pass; the colour's name is the message, so a failure
    ''' tells which mark is missing.
    ''' </summary>
    Private Shared Sub Mostra(ByVal immagine As Bitmap, ByVal item As Integer)
        Assert.True(Ambiente.Conta(immagine, Color.Red) > 0, "intestazione")
        For Each colore As Color In Segni(item)
            Assert.True(Ambiente.Conta(immagine, colore) > 0, colore.Name)
        Next
    End Sub

    <Theory>
    <InlineData(1)> <InlineData(2)> <InlineData(3)> <InlineData(4)> <InlineData(5)>
    <InlineData(6)> <InlineData(7)> <InlineData(8)> <InlineData(9)> <InlineData(10)>
    Public Sub GeneraScheda_DisegnaNelRiquadro(ByVal item As Integer)
        Using New Ambiente()
            Using f As DataForm1 = Ambiente.Avvia(item)
                Ambiente.Premi(f.ToolBar1, 1)
                Mostra(Ambiente.Schermo(f.RTB), item)
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData(1)> <InlineData(2)> <InlineData(3)> <InlineData(4)> <InlineData(5)>
    <InlineData(6)> <InlineData(7)> <InlineData(8)> <InlineData(9)> <InlineData(10)>
    Public Sub Anteprima_MostraLaSchedaScelta(ByVal item As Integer)
        Using New Ambiente()
            Using f As DataForm1 = Ambiente.Avvia(item)
                Mostra(Ambiente.Anteprima(f, item), item)
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData(0, "0000")>
    <InlineData(1, "0001")>
    <InlineData(2, "0010")>
    <InlineData(6, "0110")>
    <InlineData(9, "1001")>
    <InlineData(15, "1111")>
    Public Sub Byte4_AccendeLeLampadineDeiBit(ByVal numero As Integer, ByVal bit As String)
        Using immagine As New Bitmap(260, 80), g As Graphics = Graphics.FromImage(immagine)
            g.Clear(Color.White)
            Dim lampadine As New Byte_4()
            ' The bar's origin is x 10, y 50, so bit 0 is sampled at x 182 and bit 3 at x 62, both
            ' at y 32. A pixel 12 in from the bulb's corner is Yellow only when the bulb is lit.
            lampadine.DaiByte(g, numero, 10, 50)
            For i As Integer = 0 To 3
                ' Bit i is the bulb at x + 200 - 40 * (i + 1), 25 pixels wide, 30 above the bar.
                Dim accesa As Boolean = immagine.GetPixel(10 + 200 - 40 * (i + 1) + 12, 50 - 30 + 12).ToArgb() = Color.Yellow.ToArgb()
                ' The bit string is written most significant first, so bit i is character 3 - i;
                ' for 6, "0110" lights bits 1 and 2.
                Assert.Equal(bit(3 - i) = "1"c, accesa)
            Next
        End Using
    End Sub

    <Theory>
    <InlineData(0, 4, 3)>
    <InlineData(2, 0, 5)>
    <InlineData(3, 4, 5)>
    <InlineData(6, 2, 7)>
    Public Sub Abaco_PallinePerOgniAsta(ByVal sinistra As Integer, ByVal destra As Integer, ByVal base As Integer)
        Using prova As New Ambiente(), immagine As New Bitmap(200, 200), g As Graphics = Graphics.FromImage(immagine)
            g.Clear(Color.White)
            Dim abaco As New Abaco()
            ' Drawn at x 50, y 150, the rods stand at x 70 and x 120. Bead n is sampled at its
            ' middle, y 150 - 10 n + 5, so n = 1 gives y 145 and n = 9 gives y 65.
            abaco.DaiAbaco(g, Color.Red, sinistra, destra, base, 50, 150)
            ' Bead n of a rod spans y - 10 * n to y - 10 * n + 10, centred on its rod at x + 20 or x + 70.
            Dim conta = Function(asta As Integer) Enumerable.Range(1, 9).Count(
                Function(n) immagine.GetPixel(50 + asta, 150 - 10 * n + 5).ToArgb() = Color.Red.ToArgb())
            ' Each rod must show exactly as many red beads as given, none when the count is 0.
            Assert.Equal(sinistra, conta(20))
            Assert.Equal(destra, conta(70))
        End Using
    End Sub
End Class
