Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Checks the arithmetic sheets of this program. Avvia sets the level, the ticked operations and
''' how many problems a block has. Genera presses Genera scheda and parses the text area into blocks
''' of problems with Problemi. It reads the answer key from the form's undo array at index
''' NumSchede, parsed by Risposte. Tests compare operands with the level's limits and with the key.
''' Others press preview, print and results buttons, counting new PDF files and "Risultati delle"
''' headings. Private members are reached through reflection by name, so those names must match the
''' form's.
''' </summary>
Public Class SchedeTests

    ''' <summary>
    ''' One problem of a sheet: its number, its operands and what follows the = sign.
    ''' </summary>
    Private Class Problema
        ''' <summary>
        ''' The number written before the ")", which restarts at 1 in each block.
        ''' </summary>
        Public Numero As Integer
        ''' <summary>
        ''' Operands in the order written, read with CDbl, so the decimals of the higher levels come
        ''' through.
        ''' </summary>
        Public Operandi() As Double
        ''' <summary>
        ''' Whatever follows the first " =", where a division shows "R=" when it asks for a
        ''' remainder.
        ''' </summary>
        Public Coda As String
    End Class

    ''' <summary>
    ''' A problem line is a number and ")", then the operands up to the first spaces before "=",
    ''' then the rest. For example, "  3) 12 + 7 =" gives 3, "12 + 7" and an empty tail.
    ''' </summary>
    Private Shared ReadOnly Riga As New Regex("^\s*(\d+)\)\s+(.+?)\s+=(.*)$")
    ''' <summary>
    ''' An answer is "(n) value", optionally followed by two spaces, "R= " and a remainder. Group 2
    ''' is the value and group 4 the remainder, so "(4) 3  R= 1" gives 3 and 1.
    ''' </summary>
    Private Shared ReadOnly Risposta As New Regex("\((\d+)\) (\S+)(  R= (\S+))?")

    ''' <summary>
    ''' The main window at that level with those operation boxes ticked and that many problems a block.
    ''' </summary>
    Private Shared Function Avvia(ByVal livello As Integer, ByVal operazioni As String, Optional ByVal quante As Integer = 5) As DataForm1
        ' The level is the number of the Items radio button that Ambiente.Avvia clicks.
        Dim f As DataForm1 = Ambiente.Avvia(livello)
        ' Names are the check boxes of GroupBox4, such as "Addin" and "Sottrai", split on commas
        ' with no spaces around them.
        For Each nome As String In operazioni.Split(","c)
            CType(f.GroupBox4.Controls(nome), CheckBox).Checked = True
        Next
        ' The count is set as text, as typing it does; NumOperazioni_FinoA20AltrimentiAvviso shows
        ' what happens to bad values.
        f.NumOPerazioni.Text = quante.ToString()
        Return f
    End Function

    ''' <summary>
    ''' The problems of a sheet's text, block by block (ADDIZIONI, SOTTRAZIONI...).
    ''' </summary>
    Private Shared Function Problemi(ByVal testo As String) As Dictionary(Of String, List(Of Problema))
        Dim blocchi As New Dictionary(Of String, List(Of Problema))
        Dim blocco As List(Of Problema) = Nothing
        ' Both Windows and Unix line ends are split on, and empty lines are dropped.
        For Each linea As String In testo.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim m As Match = Riga.Match(linea)
            ' A problem line joins the block of the last heading seen, so a heading must come
            ' before the first problem.
            If m.Success Then
                ' Operands are split on a sign with spaces on both sides, so "2.5 + 1.3 + 4" gives
                ' three operands and the "=" tail is left out.
                Dim operandi As String() = Regex.Split(m.Groups(2).Value, "\s+[-+x:]\s+")
                blocco.Add(New Problema With {.Numero = CInt(m.Groups(1).Value), .Coda = m.Groups(3).Value,
                                              .Operandi = operandi.Select(Function(o) CDbl(o)).ToArray()})
            ElseIf {"ADDIZIONI", "SOTTRAZIONI", "MOLTIPLICAZIONI", "DIVISIONI"}.Contains(linea.Trim()) Then
                blocco = New List(Of Problema)
                blocchi.Add(linea.Trim(), blocco)
            End If
        Next
        Return blocchi
    End Function

    ''' <summary>
    ''' The answer key of a text, heading by heading ("addizioni", "sottrazioni"...), each answer as
    ''' its number, value and remainder.
    ''' </summary>
    Private Shared Function Risposte(ByVal testo As String) As Dictionary(Of String, List(Of Match))
        Dim blocchi As New Dictionary(Of String, List(Of Match))
        ' The piece before the first "Risultati delle " is dropped, leaving one piece per results
        ' heading. Each piece's key is its first word, such as "addizioni".
        For Each parte As String In Regex.Split(testo, "Risultati delle ").Skip(1)
            Dim nome As String = parte.Substring(0, parte.IndexOf(" "c))
            ' Every answer in the piece is kept, in order, so answer i belongs to problem i + 1 of
            ' that block.
            blocchi.Add(nome, Risposta.Matches(parte).Cast(Of Match)().ToList())
        Next
        Return blocchi
    End Function

    ''' <summary>
    ''' The sheet that Genera scheda puts in the text area, with its answer key.
    ''' </summary>
    Private Shared Function Genera(ByVal f As DataForm1, ByRef chiave As Dictionary(Of String, List(Of Match))) As Dictionary(Of String, List(Of Problema))
        ' Toolbar button 1 is Genera scheda; the sheet's text lands in RTB and its key in the undo
        ' array.
        Ambiente.Premi(f.ToolBar1, 1)
        Dim schede As Integer = CInt(GetType(DataForm1).GetField("NumSchede", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
        Dim undo As String() = CType(GetType(DataForm1).GetField("undo", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), String())
        ' undo(NumSchede) is read right after generating, so it is the key of the sheet just made.
        chiave = Risposte(undo(schede))
        Return Problemi(f.RTB.Text)
    End Function

    <Fact>
    Public Sub GeneraScheda_IntestazioneEBlocchi()
        Using New Ambiente()
            File.WriteAllText("files/istituzione", "Scuola Rodari")
            Ambiente.SalvaAlunni("Rossi")
            ' Level 1 with additions and subtractions, five problems a block.
            Using f As DataForm1 = Avvia(1, "Addin,Sottrai")
                f.Button4.PerformClick()
                Dim chiave As Dictionary(Of String, List(Of Match)) = Nothing
                Dim blocchi = Genera(f, chiave)
                Assert.StartsWith("Rossi NomeRossi ", f.RTB.Text)
                ' Only the first line is searched, so the institution must be in the header, not
                ' anywhere in the text.
                Assert.Contains("**Scuola Rodari**", f.RTB.Text.Split({vbLf}, StringSplitOptions.None)(0))
                Assert.Equal({"ADDIZIONI", "SOTTRAZIONI"}, blocchi.Keys.ToArray())
                For Each blocco As List(Of Problema) In blocchi.Values
                    ' Each block is numbered from 1 to 5 on its own.
                    Assert.Equal({1, 2, 3, 4, 5}, blocco.Select(Function(p) p.Numero).ToArray())
                    Assert.All(blocco, Sub(p) Assert.All(p.Operandi, Sub(o) Assert.InRange(o, 0, 9)))
                Next
                ' A subtraction's first operand is never below its second, so no level 1 result is
                ' negative.
                Assert.All(blocchi("SOTTRAZIONI"), Sub(p) Assert.True(p.Operandi(0) >= p.Operandi(1)))
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData(1, 0, 9, 0, 9)>
    <InlineData(2, 10, 19, 0, 9)>
    <InlineData(6, 0, 1000, 0, 1000)>
    Public Sub Addizioni_OperandiNeiLimitiDelLivello(ByVal livello As Integer, ByVal min1 As Integer, ByVal max1 As Integer, ByVal min2 As Integer, ByVal max2 As Integer)
        Using New Ambiente()
            ' Twenty problems a block give more samples than the default five.
            Using f As DataForm1 = Avvia(livello, "Addin", 20)
                Dim chiave As Dictionary(Of String, List(Of Match)) = Nothing
                For Each p As Problema In Genera(f, chiave)("ADDIZIONI")
                    Assert.InRange(p.Operandi(0), min1, max1)
                    Assert.InRange(p.Operandi(1), min2, max2)
                Next
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData(6)>
    <InlineData(10)>
    Public Sub Addizioni_TreAddendiSommati(ByVal livello As Integer)
        Using New Ambiente()
            Using f As DataForm1 = Avvia(livello, "Addin")
                Dim chiave As Dictionary(Of String, List(Of Match)) = Nothing
                Dim blocco As List(Of Problema) = Genera(f, chiave)("ADDIZIONI")
                For i As Integer = 0 To blocco.Count - 1
                    Assert.Equal(3, blocco(i).Operandi.Length)
                    ' On these levels an addition has three addends, and the key's value must
                    ' equal their sum to six decimal places. This also checks that answers follow
                    ' the problems' order.
                    Assert.Equal(blocco(i).Operandi.Sum(), CDbl(chiave("addizioni")(i).Groups(2).Value), 6)
                Next
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData(1)> <InlineData(2)> <InlineData(3)> <InlineData(4)> <InlineData(5)>
    <InlineData(6)> <InlineData(7)> <InlineData(8)> <InlineData(9)> <InlineData(10)>
    Public Sub Sottrazioni_MaiNegative(ByVal livello As Integer)
        Using New Ambiente()
            Using f As DataForm1 = Avvia(livello, "Sottrai", 20)
                Dim chiave As Dictionary(Of String, List(Of Match)) = Nothing
                Dim blocco As List(Of Problema) = Genera(f, chiave)("SOTTRAZIONI")
                For i As Integer = 0 To blocco.Count - 1
                    ' On all ten levels, with 20 problems each, the key's result is never below
                    ' zero either.
                    Assert.True(blocco(i).Operandi(0) >= blocco(i).Operandi(1))
                    Assert.True(CDbl(chiave("sottrazioni")(i).Groups(2).Value) >= 0)
                Next
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData(7)> <InlineData(8)> <InlineData(9)> <InlineData(10)>
    Public Sub Decimali_DalLivello7(ByVal livello As Integer)
        Using New Ambiente()
            Using f As DataForm1 = Avvia(livello, "Addin,Sottrai,Molti,Divi", 20)
                Dim chiave As Dictionary(Of String, List(Of Match)) = Nothing
                For Each blocco As KeyValuePair(Of String, List(Of Problema)) In Genera(f, chiave)
                    ' From level 7, each block other than divisions must hold at least one problem
                    ' with a non-whole operand. For divisions the non-whole value is sought in the
                    ' key's results instead.
                    If blocco.Key <> "DIVISIONI" Then
                        Assert.Contains(blocco.Value, Function(p) p.Operandi.Any(Function(o) o <> Math.Floor(o)))
                    End If
                Next
                Assert.Contains(chiave("divisioni"), Function(m) CDbl(m.Groups(2).Value) <> Math.Floor(CDbl(m.Groups(2).Value)))
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData(1)> <InlineData(2)> <InlineData(3)> <InlineData(4)> <InlineData(5)>
    Public Sub Divisioni_QuozienteEResto(ByVal livello As Integer)
        Using New Ambiente()
            Using f As DataForm1 = Avvia(livello, "Divi", 20)
                Dim chiave As Dictionary(Of String, List(Of Match)) = Nothing
                Dim blocco As List(Of Problema) = Genera(f, chiave)("DIVISIONI")
                For i As Integer = 0 To blocco.Count - 1
                    ' Operands are whole up to level 5, so CInt is exact; for example, 17 : 5 must
                    ' have 3 in the key's group 2 and 2 in its group 4.
                    Dim dividendo As Integer = CInt(blocco(i).Operandi(0))
                    Dim divisore As Integer = CInt(blocco(i).Operandi(1))
                    Dim r As Match = chiave("divisioni")(i)
                    Assert.Equal(dividendo \ divisore, CInt(r.Groups(2).Value))
                    ' The key gives a remainder for every division, level 1 included, since group
                    ' 4 is read on every level.
                    Assert.Equal(dividendo Mod divisore, CInt(r.Groups(4).Value))
                    ' Level 1 divisions come out exact and the sheet asks for no remainder. On
                    ' levels 2 to 5 every division shows "R=", even when its remainder is 0.
                    If livello = 1 Then
                        Assert.Equal(0, dividendo Mod divisore)
                        Assert.DoesNotContain("R=", blocco(i).Coda)
                    Else
                        Assert.Contains("R=", blocco(i).Coda)
                    End If
                Next
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Risultati_NumerazioneEIntestazioniPerBlocco()
        Using New Ambiente()
            Using f As DataForm1 = Avvia(3, "Addin,Sottrai,Molti,Divi", 4)
                Dim chiave As Dictionary(Of String, List(Of Match)) = Nothing
                Genera(f, chiave)
                ' Answer headings are lower case and come in the order additions, subtractions,
                ' multiplications, divisions.
                Assert.Equal({"addizioni", "sottrazioni", "moltiplicazioni", "divisioni"}, chiave.Keys.ToArray())
                For Each blocco As List(Of Match) In chiave.Values
                    ' The numbering restarts at 1 in each block, giving 1 to 4 with four problems
                    ' a block.
                    Assert.Equal({"1", "2", "3", "4"}, blocco.Select(Function(m) m.Groups(1).Value).ToArray())
                Next
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub NumOperazioni_FinoA20AltrimentiAvviso()
        Using New Ambiente()
            Using f As DataForm1 = Avvia(1, "Addin", 12)
                Dim chiave As Dictionary(Of String, List(Of Match)) = Nothing
                Assert.Equal(12, Genera(f, chiave)("ADDIZIONI").Count)
                For Each sbagliato As String In {"25", "tanti"}
                    ' Setting the text alone brings a modal warning, both for "25", which is above
                    ' 20, and for "tanti", which is not a number.
                    Dim avviso As Form = Ambiente.Dialogo(Sub() f.NumOPerazioni.Text = sbagliato)
                    Assert.NotNull(avviso)
                    ' The sheet after each warning still has 12 problems, so the last valid count
                    ' stays in force.
                    Assert.Equal(12, Genera(f, chiave)("ADDIZIONI").Count)
                Next
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AnteprimaEStampa_SegnanoLaSchedaPerIRisultati()
        Using New Ambiente()
            Using f As DataForm1 = Avvia(2, "Addin")
                ' Toolbar button 5 shows the results, which are empty while no sheet has been
                ' previewed or printed.
                Ambiente.Premi(f.ToolBar1, 5)
                Assert.Equal("", f.RTB.Text)
                Dim anteprima As Form = Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 2))
                ' The preview shows the form's pdoc document.
                Assert.Same(Ambiente.Documento(f, "pdoc"), CType(anteprima, PrintPreviewDialog).Document)
                Ambiente.Premi(f.ToolBar1, 5)
                ' After one preview the results hold a single block of additions; integer division
                ' by 5 gives 1 for five to nine answers.
                Assert.Equal(1, Risposte(f.RTB.Text)("addizioni").Count \ 5)
                ' Button 3 opens the print dialog, and OK sends the sheet to the PDF printer,
                ' which must write exactly one file.
                Assert.Equal(1, Ambiente.NuoviPdf(Sub() Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 3), DialogResult.OK)))
                Ambiente.Premi(f.ToolBar1, 5)
                ' The print adds the sheet to the results a second time, so the additions heading
                ' now appears twice.
                Assert.Equal(2, Regex.Matches(f.RTB.Text, "Risultati delle addizioni").Count)
                ' No pupil is loaded, so the results text opens with the blank Nome header.
                Assert.StartsWith("Nome:____", f.RTB.Text.TrimStart())
                ' After the print the preview shows the sheet's white page, and prints nothing.
                Assert.Equal(0, Ambiente.NuoviPdf(Sub() Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 2)), 5))
                Assert.True(Ambiente.Conta(Ambiente.Vista, Color.White) > 5000, "pagina")
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Risultati_AnteprimaEStampaSuPiuPagine()
        Using New Ambiente()
            Using f As DataForm1 = Avvia(5, "Addin,Sottrai,Molti,Divi", 20)
                ' Five previews at level 5, with four blocks of 20 each, give results longer than
                ' one page.
                For volta As Integer = 1 To 5
                    Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 2))
                Next
                ' Button 6 previews the results, which are the form's pris document, and button 7
                ' prints them.
                Dim anteprima As Form = Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 6))
                Dim risultati As PrintDocument = Ambiente.Documento(f, "pris")
                Assert.Same(risultati, CType(anteprima, PrintPreviewDialog).Document)
                Assert.True(Ambiente.Pagine(risultati).Count > 1)
                Assert.Equal(1, Ambiente.NuoviPdf(Sub() Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 7), DialogResult.OK)))
                ' Previewing the results again writes no PDF in five seconds and shows a mostly
                ' white page.
                Assert.Equal(0, Ambiente.NuoviPdf(Sub() Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 6)), 5))
                Assert.True(Ambiente.Conta(Ambiente.Vista, Color.White) > 5000, "pagina")
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SchedaSuPiuPagine_UnaSolaSchedaConLeSueRisposte()
        Using New Ambiente()
            Using f As DataForm1 = Avvia(6, "Addin,Sottrai,Molti,Divi", 20)
                ' The text each page draws: from where the page before stopped to where the program's
                ' own counter stops, or to the end of the text on the last page.
                Dim curchar As FieldInfo = GetType(DataForm1).GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).First(Function(c) c.Name.EndsWith("$curchar"))
                Dim pagine As New List(Of String)
                Dim inizio As Integer = 0
                Dim scheda As PrintDocument = Ambiente.Documento(f, "pdoc")
                AddHandler scheda.PrintPage, Sub(origine, e)
                                                 Dim testo As String = CStr(GetType(DataForm1).GetField("MiaStringa", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                                 Dim fine As Integer = If(e.HasMorePages, CInt(curchar.GetValue(f)), testo.Length)
                                                 pagine.Add(testo.Substring(inizio, fine - inizio))
                                                 ' After the last page inizio goes back to 0, so a
                                                 ' later print of the same document starts again from
                                                 ' the top.
                                                 inizio = If(e.HasMorePages, fine, 0)
                                             End Sub
                ' More than one page is needed, or the joined text would not test the page breaks.
                Assert.True(Ambiente.Pagine(scheda).Count > 1)
                ' The pages joined must give one sheet: four blocks, each numbered 1 to 20 once,
                ' so no problem is lost or repeated at a break.
                Dim blocchi = Problemi(String.Concat(pagine))
                Assert.Equal({"ADDIZIONI", "SOTTRAZIONI", "MOLTIPLICAZIONI", "DIVISIONI"}, blocchi.Keys.ToArray())
                For Each blocco As List(Of Problema) In blocchi.Values
                    Assert.Equal(Enumerable.Range(1, 20), blocco.Select(Function(p) p.Numero))
                Next
                Dim schede As Integer = CInt(GetType(DataForm1).GetField("NumSchede", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                Dim undo As String() = CType(GetType(DataForm1).GetField("undo", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), String())
                Dim chiave As Dictionary(Of String, List(Of Match)) = Risposte(undo(schede))
                ' The first page's additions must match the key of the current sheet, found at the
                ' problem's number minus one.
                For Each p As Problema In Problemi(pagine(0))("ADDIZIONI")
                    Assert.Equal(p.Operandi.Sum(), CDbl(chiave("addizioni")(p.Numero - 1).Groups(2).Value), 6)
                Next
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Carattere_SceltoPerTestoECarta()
        Using New Ambiente()
            Using f As DataForm1 = Avvia(1, "Addin")
                Dim scelto As New Font(FontFamily.GenericSerif, 14)
                f.FontDialog1.Font = scelto
                ' Button 9 opens the font dialog, which Dialogo closes with Cancel. The font set
                ' on the dialog beforehand still ends up in both the text area and MyFont.
                Assert.NotNull(Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 9)))
                Assert.Equal(scelto, f.RTB.Font)
                Assert.Equal(scelto, GetType(DataForm1).GetField("MyFont", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub NuovaSessione_CancellaSchedeERisultati()
        Using New Ambiente()
            Using f As DataForm1 = Avvia(1, "Addin")
                ' More than 50 sheets in a session, the last one previewed; after a new session, as
                ' many again, none previewed.
                For scheda As Integer = 1 To 51
                    Ambiente.Premi(f.ToolBar1, 1)
                Next
                Ambiente.Dialogo(Sub() Ambiente.Premi(f.ToolBar1, 2))
                Ambiente.Premi(f.ToolBar1, 5)
                ' Of the 51 sheets only the one previewed is in the results, so there is one
                ' additions heading.
                Assert.Equal(1, Regex.Matches(f.RTB.Text, "Risultati delle addizioni").Count)
                ' MenuItem2 starts the new session; after it, 52 more sheets without a preview
                ' leave the results empty.
                f.MenuItem2.PerformClick()
                For scheda As Integer = 1 To 52
                    Ambiente.Premi(f.ToolBar1, 1)
                Next
                Ambiente.Premi(f.ToolBar1, 5)
                Assert.Equal("", f.RTB.Text)
            End Using
        End Using
    End Sub
End Class
