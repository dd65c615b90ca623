' Generates random worksheets in a Windows Forms window and browses OpeAlunni records. The checked
' radio button sets the shared level `livello` and also picks which of six picture, grid and
' abacus sheets the toolbar shows, previews or prints. Each sheet has a PrintPage handler that
' draws on paper and a V_item routine that draws the same kind of sheet into the RTB control. The
' arithmetic generators append problem lines to the shared `MiaStringa`; through `risultato` they
' also append answer lines to `undo`, which `pris_PrintPage` later paginates under the headers
' that `Intestazione` stores in `Intesta`. The comparison sheets change the process working
' directory while reading image folders and must leave it at the program root, because every image
' path in the form is relative. The record section navigates, edits and saves rows through a
' binding context, an OLE DB adapter and a typed data set.
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Operazioni.Abacus

''' <summary>
''' One form holds both the worksheet generators and the record browser, so the fields below are
''' shared by handlers of both kinds and persist for the life of the form.
''' </summary>
Public Class DataForm1
    Inherits System.Windows.Forms.Form

    Private WithEvents pdoc As New System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Prints the collected answers; `pris_PrintPage` produces its pages by reading `undo`,
    ''' `Intesta`, `stampato` and `NumSchede`.
    ''' </summary>
    Private WithEvents pris As New System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Difficulty level, taken from the leading number of a radio button's text; every generator
    ''' and `risultato` branches on it.
    ''' </summary>
    Dim livello As Integer
    ''' <summary>
    ''' Holds only the answer fragment of the latest `risultato` call, before that fragment is
    ''' appended to `undo`.
    ''' </summary>
    Dim RisultStr As String
    ''' <summary>
    ''' Answer text per sheet, indexed by the generators' `NumP` argument (0..50). `risultato`
    ''' appends to it, and `pris_PrintPage` prints entries 1..NumSchede whose `stampato` flag is
    ''' set.
    ''' </summary>
    Dim undo(50) As String
    ''' <summary>
    ''' Ten names passed to `Color.FromName`, indexed by `CInt(Rnd() * 9)`, which yields 0..9, so
    ''' the array must keep exactly ten valid color names.
    ''' </summary>
    Dim ColorEng() As String = {"Brown", "Red", "Green", "Magenta", "Yellow", "Gray", "Maroon", "Blue", "Orange", "Cyan"}
    Dim segno() As String = {"+", "-", "x", ":"}
    ''' <summary>
    ''' Problem text that grows across generator calls. Each generator appends one numbered problem
    ''' and a blank line, then returns the whole string, so it has to be emptied before a new sheet
    ''' starts.
    ''' </summary>
    Dim MiaStringa As String
    Dim NumOpe As Integer = 5
    ''' <summary>
    ''' Font for every printed and on-screen sheet and for the answer pagination. `pris_PrintPage`
    ''' also uses its height and metrics to decide how much text fits on a page.
    ''' </summary>
    Dim MyFont As Font = New Font("Arial", 12)
    ''' <summary>
    ''' Marks operand pairs already produced so that some levels do not repeat a pair. Both indexes
    ''' must stay within 0..99, and the retry loops finish only while unmarked pairs remain in the
    ''' level's range.
    ''' </summary>
    Dim Daidifferent(99, 99) As Integer
    ''' <summary>
    ''' Current sheet index. `Intestazione` writes the header at `Intesta(NumSchede)`, and
    ''' `pris_PrintPage` walks sheets 1..NumSchede.
    ''' </summary>
    Dim NumSchede As Integer
    ''' <summary>
    ''' Per-sheet flag: only sheets marked True have their header and answers included in the answer
    ''' printout.
    ''' </summary>
    Dim stampato(50) As Boolean
    ''' <summary>
    ''' Its `DefaultPageSettings` supply the paper size and margins from which every sheet layout is
    ''' computed, both on paper and on screen.
    ''' </summary>
    Private WithEvents pgraf As New System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' One print document per worksheet kind. The toolbar hands the one matching the checked radio
    ''' button to the preview or print dialog, and its PrintPage handler draws new random content
    ''' each time it runs.
    ''' </summary>
    Private WithEvents Item_1 As New System.Drawing.Printing.PrintDocument
    Private WithEvents Item_2 As New System.Drawing.Printing.PrintDocument
    Private WithEvents Item_3 As New System.Drawing.Printing.PrintDocument
    Private WithEvents Item_4 As New System.Drawing.Printing.PrintDocument
    Private WithEvents Item_5 As New System.Drawing.Printing.PrintDocument
    Private WithEvents Item_6 As New System.Drawing.Printing.PrintDocument
    Dim VSFalse As Boolean
    ''' <summary>
    ''' Paired folder names under files\images: index k of `NomeArg1` goes with index k of
    ''' `NomeArg2` on the comparison sheets, so both arrays must keep the same length and order.
    ''' </summary>
    Dim NomeArg1() As String = {"cani", "gatti", "topi", "bimbi", "api", "bibite"}
    Dim NomeArg2() As String = {"ossi", "palle", "formaggio", "alimenti", "fiori", "cannucce"}
    Dim aperto As Boolean
    ''' <summary>
    ''' Header text per sheet index, filled by `Intestazione` and printed above that sheet's
    ''' answers.
    ''' </summary>
    Dim Intesta(50) As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Windows Forms dialogs such as the print, preview and font dialogs need a single-threaded
    ''' apartment, hence STAThread on the entry point.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New DataForm1())
    End Sub

    ''' <summary>
    ''' Discards uncommitted edits to the current OpeAlunni row, leaving earlier committed changes
    ''' pending, then refreshes the position label.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.BindingContext(objopeSet, "OpeAlunni").CancelCurrentEdit()
        objopeSet_PositionChanged()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Verifica se esiste già un elemento da eliminare
        If Me.BindingContext(objopeSet, "OpeAlunni").Count > 0 Then
            ' Removing through the currency manager marks the current row deleted in `objopeSet`.
            ' Nothing reaches the database until `UpdateDataSet` sends the change set.
            Me.BindingContext(objopeSet, "OpeAlunni").RemoveAt(Me.BindingContext(objopeSet, "OpeAlunni").Position)
            objopeSet_PositionChanged()
        End If
    End Sub

    ''' <summary>
    ''' Commits the current edit before adding a blank row. A validation error on the old row
    ''' therefore lands in the message box, and no new row is added.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.BindingContext(objopeSet, "OpeAlunni").EndCurrentEdit()
            Me.BindingContext(objopeSet, "OpeAlunni").AddNew()
        Catch eEndEdit As System.Exception
            MessageBox.Show(eEndEdit.Message)
        End Try
        objopeSet_PositionChanged()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' A database error is shown instead of propagated. `UpdateDataSet` skips
            ' `AcceptChanges` on failure, so the local changes stay pending and the save can be
            ' retried.
            Me.UpdateDataSet()
        Catch eUpdate As System.Exception
            MessageBox.Show(eUpdate.Message)
        End Try
        objopeSet_PositionChanged()
    End Sub

    Private Sub btnNavFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavFirst.Click
        Me.BindingContext(objopeSet, "OpeAlunni").Position = 0
        objopeSet_PositionChanged()
    End Sub

    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        Me.BindingContext(objopeSet, "OpeAlunni").Position = Me.objopeSet.Tables("OpeAlunni").Rows.Count - 1
        objopeSet_PositionChanged()
    End Sub

    ''' <summary>
    ''' The currency manager keeps `Position` inside the list, so stepping before the first row or
    ''' past the last one leaves the position where it was.
    ''' </summary>
    Private Sub btnNavPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavPrev.Click
        Me.BindingContext(objopeSet, "OpeAlunni").Position -= 1
        objopeSet_PositionChanged()
    End Sub

    Private Sub btnNavNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavNext.Click
        Me.BindingContext(objopeSet, "OpeAlunni").Position += 1
        objopeSet_PositionChanged()
    End Sub


    ''' <summary>
    ''' Shows the 1-based position and the row count. For example, position 0 of 3 rows reads "1 di
    ''' 3"; with no rows the position is -1, giving "0 di  0".
    ''' </summary>
    Private Sub objopeSet_PositionChanged()
        Me.lblNavLocation.Text = (Me.BindingContext(objopeSet, "OpeAlunni").Position + 1).ToString & " di  " & Me.BindingContext(objopeSet, "OpeAlunni").Count.ToString
    End Sub

    ''' <summary>
    ''' Rolls every row of `objopeSet` back to its last accepted state: added rows vanish and
    ''' deleted ones return. The database is not touched.
    ''' </summary>
    Private Sub btnCancelAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.objopeSet.RejectChanges()
    End Sub


    Public Sub UpdateDataSet()
        Dim ChangedRecords As New opeSet
        ' Ending the edit first moves the row being typed into the change set; otherwise
        ' `GetChanges` would miss its latest values.
        Me.BindingContext(objopeSet, "OpeAlunni").EndCurrentEdit()
        ' `GetChanges` returns Nothing when no row is added, modified or deleted, and that skips
        ' the save entirely.
        ChangedRecords = Me.objopeSet.GetChanges
        If Not ChangedRecords Is Nothing Then
            Try
                Me.UpdateDataSource(ChangedRecords)
                ' Merging the sent copy back brings in any values the adapter wrote into it during
                ' `Update`. `AcceptChanges` then marks every row unchanged, so the next save sends
                ' only new edits.
                Me.objopeSet.Merge(ChangedRecords)
                Me.objopeSet.AcceptChanges()
            Catch updateException As Exception

                ' Rethrown so the caller shows the message; `Merge` and `AcceptChanges` are
                ' skipped, and the rows stay pending.
                Throw updateException
            End Try
        End If
    End Sub

    Public Sub LoadDataSet()

        ' Rows are filled into a separate set first, so a failed `Fill` leaves the bound
        ' `objopeSet` untouched.
        Dim FillSet As New opeSet

        Try
            Me.FillDataSet(FillSet)
        Catch FillException As Exception
            Throw FillException
        End Try
        Try
            ' `Clear` plus `Merge` keeps the same `objopeSet` instance, so the controls bound to
            ' it stay bound while its rows are replaced.
            Me.objopeSet.Clear()
            Me.objopeSet.Merge(FillSet)
        Catch MergeException As System.Exception
            Throw MergeException
        End Try
    End Sub

    Public Sub UpdateDataSource(ByVal ChangedRows As opeSet)
        Try
            If Not ChangedRows Is Nothing Then
                ' The connection is opened and closed explicitly around the adapter call, and
                ' `Finally` closes it even when `Update` throws.
                Me.OleDbConnection1.Open()
                Me.OleDbDataAdapter1.Update(ChangedRows)
            End If
        Catch ex As System.Exception
            Throw ex
        Finally
            Me.OleDbConnection1.Close()
        End Try
    End Sub

    Public Sub FillDataSet(ByVal dataSet As opeSet)
        ' Constraints are off so rows can load in any order. Turning them back on checks the whole
        ' set and throws ConstraintException from Finally if any row breaks them, after the
        ' connection is closed.
        dataSet.EnforceConstraints = False
        Try
            Me.OleDbConnection1.Open()
            Me.OleDbDataAdapter1.Fill(dataSet)
        Catch ex As System.Exception
            Throw ex
        Finally
            Me.OleDbConnection1.Close()
            dataSet.EnforceConstraints = True
        End Try
    End Sub
    ' Restituisce risultato operazioni all'apposita stringa
    Private Sub risultato(ByVal nump As Integer, ByVal i As Integer, ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal xs As Integer)
        ' `risultato` formats the answer to problem `i` and appends it to `undo(nump)`. `xs` picks
        ' the operation (0 add, 1 subtract, 2 multiply, 3 divide), and `i = 1` prefixes that
        ' operation's section title.
        Dim Resto As Double
        ' Reset on every call, so `RisultStr` only ever holds this one problem's fragment.
        RisultStr = ""
        Select Case xs
            Case 0 ' Addizione
                If i = 1 Then
                    RisultStr = RisultStr + "Risultati delle addizioni " & vbCrLf
                End If
                ' Only levels 6 and 10 add the third operand `c`; every other level sums `a + b`
                ' and ignores `c`.
                Select Case livello
                    Case 6, 10
                        RisultStr = RisultStr & "(" & i.ToString & ") " & (a + b + c).ToString & "  "
                    Case Else
                        RisultStr = RisultStr & "(" & i.ToString & ") " & (a + b).ToString & "  "
                End Select
            Case 1 ' Sottrazione
                If i = 1 Then
                    RisultStr = RisultStr + vbCrLf & "Risultati delle sottrazioni " & vbCrLf
                End If
                ' The difference is formatted to at most three decimals, so inexact binary results
                ' read cleanly: 0.3 - 0.1, which is 0.19999999999999998 as a Double, prints 0.2,
                ' and 43 prints 43.
                RisultStr = RisultStr & "(" & i.ToString & ") " & Format(a - b, "0.###").ToString & "  "
            Case 2 'Moltiplicazione
                If i = 1 Then
                    RisultStr = RisultStr + vbCrLf & "Risultati delle moltiplicazioni " & vbCrLf
                End If
                RisultStr = RisultStr & "(" & i.ToString & ") " & (a * b).ToString & "  "
            Case 3 'Divisione
                Select Case livello
                    ' Levels 1-6 write the whole quotient and the remainder: 17 and 5 give "3  R=
                    ' 2".
                    Case 1, 2, 3, 4, 5, 6 ' La divisione produce il resto
                        If i = 1 Then
                            RisultStr = RisultStr + vbCrLf & "Risultati delle divisioni " & vbCrLf
                        End If
                        ' `Mod` on Double operands gives the remainder of the truncated division,
                        ' matching `Int(a / b)` for positive values.
                        Resto = a Mod b
                        RisultStr = RisultStr & "(" & i.ToString & ") " & Int(a / b).ToString & "  R= " & Resto & " "
                    ' Levels 7-10 write the quotient rounded to two decimals: 100 and 3 give
                    ' 33.33.
                    Case 7, 8, 9, 10 'Divisione decimale
                        Dim risD As Double
                        risD = a / b
                        If i = 1 Then
                            RisultStr = RisultStr + vbCrLf & "Risultati delle divisioni " & vbCrLf
                        End If
                        RisultStr = RisultStr & "(" & i.ToString & ") " & Format(risD, "0.##").ToString & " "
                End Select
        End Select
        ' Appends rather than overwrites, so `undo(nump)` grows by one entry per problem of sheet
        ' `nump`.
        undo(nump) = undo(nump) + RisultStr
    End Sub
    ''' <summary>
    ''' Generates one addition for the current level, records its answer through `risultato`,
    ''' appends the numbered problem to `MiaStringa` and returns the accumulated text. `b` and `c`
    ''' are not read; `a` bounds the operands only for levels other than 1 to 4.
    ''' </summary>
    Public Function Addizione(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Integer, _
        ByVal b As Integer, ByVal c As Integer) As String
        Dim op1, op2, op3 As Integer
        Dim decu, deco, decu2, deco2 As Integer
        If livello = 1 Then
            Do
                ' `CInt` rounds to nearest with ties to even, so `CInt(Rnd() * 9)` yields 0..9
                ' with both ends half as likely. For example, `Rnd() = 0.5` gives 4.5, which
                ' rounds to 4.
                op1 = CInt(Rnd() * 9)
                op2 = CInt(Rnd() * 9)
            Loop While Daidifferent(op1, op2) <> 0
            ' The pair is marked only after an unused one is found, so a level-1 pair cannot
            ' return while the table keeps its marks.
            Daidifferent(op1, op2) = 1
        ElseIf livello = 2 Then
            Do
                ' Level 2 pairs a number from 10..19 with a single digit, which stays inside the
                ' table's index range.
                op1 = CInt(Rnd() * 9) + 10
                op2 = CInt(Rnd() * 9)
            Loop While Daidifferent(op1, op2) <> 0
            Daidifferent(op1, op2) = 1
        ElseIf livello = 3 Then
            ' Tens digits summing below 10 here, and units digits summing below 10 in the next
            ' loop, give a sum with no carry at all: 34 + 52 = 86.
            Do
                decu = CInt(Rnd() * 9) + 1
                deco = CInt(Rnd() * 9) + 1
            Loop While decu + deco >= 10
            Do
                decu2 = CInt(Rnd() * 9) + 1
                deco2 = CInt(Rnd() * 9) + 1
            Loop While decu2 + deco2 >= 10
            ' Each digit is at least 1, so both operands fall in 11..99.
            op1 = decu * 10 + decu2
            op2 = deco * 10 + deco2
        ElseIf livello = 4 Then
            ' Level 4 keeps the tens digits summing below 9 but leaves the units free. A units
            ' carry is allowed, yet the sum stays under 100: 47 + 38 = 85.
            Do
                decu = CInt(Rnd() * 9) + 1
                deco = CInt(Rnd() * 9) + 1
            Loop While decu + deco >= 9
            decu2 = CInt(Rnd() * 9) + 1
            deco2 = CInt(Rnd() * 9) + 1
            op1 = decu * 10 + decu2
            op2 = deco * 10 + deco2
        Else
            ' Other levels draw all three operands from 0..a; `op3` is printed only at level 6.
            op1 = CInt(Rnd() * a)
            op2 = CInt(Rnd() * a)
            op3 = CInt(Rnd() * a)
        End If
        ' `xs = 0` selects the addition branch of `risultato`; the Integer operands widen to
        ' Double.
        risultato(NumP, i, op1, op2, op3, 0)
        ' Single-digit problem numbers get two leading spaces so they line up with two-digit ones
        ' in the printed column.
        If i.ToString.Length = 2 Then
            If livello = 6 Then
                MiaStringa = MiaStringa & i.ToString & ")  " & op1.ToString & _
                    "   +   " & op2.ToString & "   +   " & op3.ToString & "  =" & vbCrLf
            Else
                MiaStringa = MiaStringa & i.ToString & ")  " & op1.ToString & _
                    "   +   " & op2.ToString & "  =" & vbCrLf
            End If
        Else
            If livello = 6 Then
                MiaStringa = MiaStringa & "  " & i.ToString & ")  " & op1.ToString & _
                    "   +   " & op2.ToString & "   +   " & op3.ToString & "  =" & vbCrLf
            Else
                MiaStringa = MiaStringa & "  " & i.ToString & ")  " & op1.ToString & _
                    "   +   " & op2.ToString & "  =" & vbCrLf
            End If
        End If
        ' A blank line separates consecutive problems.
        MiaStringa = MiaStringa & vbCrLf
        Return MiaStringa
    End Function

    ''' <summary>
    ''' Decimal version of `Addizione` for levels 7 to 10; at any other level both addends remain 0.
    ''' `b` and `c` are not read.
    ''' </summary>
    Public Function Addecimale(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Integer, _
    ByVal b As Integer, ByVal c As Integer) As String
        Dim op3, xp1, xp2 As Double
        Dim decu, deco, decu2, deco2, deco3, ipt As Integer
        Dim pt() As Integer
        If livello = 7 Then
            Do
                ' Level 7 chooses digits as in integer level 3 but reads them as units and tenths,
                ' so no place carries: 3.4 + 5.2 = 8.6.
                decu = CInt(Rnd() * 9) + 1
                deco = CInt(Rnd() * 9) + 1
            Loop While decu + deco >= 10
            Do
                decu2 = CInt(Rnd() * 9) + 1
                deco2 = CInt(Rnd() * 9) + 1
            Loop While decu2 + deco2 >= 10
            xp1 = decu + decu2 / 10
            xp2 = deco + deco2 / 10
        ElseIf livello = 8 Then
            Do
                ' Level 8 addends run 0.0..9.9 in tenths. The used-pair table is indexed by their
                ' rounded values, so 3.4 + 5.2 and 3.1 + 4.8 claim the same cell (3, 5).
                xp1 = CInt(Rnd() * 99) / 10
                xp2 = CInt(Rnd() * 99) / 10
            Loop While Daidifferent(CInt(xp1), CInt(xp2)) <> 0
            Daidifferent(CInt(xp1), CInt(xp2)) = 1
        ElseIf livello = 9 Then
            ' `CInt(Rnd() * 2)` gives 0, 1 or 2, so both addends share 1..3 decimals. With `a =
            ' 1000`, a draw of 372 and `deco3 = 2`, the addend is 3.72.
            deco3 = CInt(Rnd() * 2) + 1
            xp1 = CInt(Rnd() * a) / 10 ^ deco3
            xp2 = CInt(Rnd() * a) / 10 ^ deco3
        ElseIf livello = 10 Then ' Addizione Decimale
            ' Level 10 gives each of three addends its own 1..3 decimal places, so the problem
            ' mixes lengths such as 4.5 + 0.37 + 1.208.
            ReDim pt(2)
            For ipt = 0 To 2
                pt(ipt) = CInt(Rnd() * 2) + 1
            Next
            xp1 = CInt(Rnd() * a) / 10 ^ pt(0)
            xp2 = CInt(Rnd() * a) / 10 ^ pt(1)
            op3 = CInt(Rnd() * a) / 10 ^ pt(2)
        End If
        ' `op3` stays 0 below level 10, so the three-operand answer path in `risultato` is reached
        ' only at level 10.
        risultato(NumP, i, xp1, xp2, op3, 0)

        If i.ToString.Length = 2 Then
            If livello = 10 Then
                MiaStringa = MiaStringa & i.ToString & ")  " & xp1.ToString & "   +   " & xp2.ToString & "   +   " & op3.ToString & "  =" & vbCrLf
            Else
                MiaStringa = MiaStringa & i.ToString & ")  " & xp1.ToString & "   +   " & xp2.ToString & "  =" & vbCrLf
            End If
        Else
            If livello = 10 Then
                MiaStringa = MiaStringa & "  " & i.ToString & ")  " & xp1.ToString & "   +   " & xp2.ToString & "   +   " & op3.ToString & "  =" & vbCrLf
            Else
                MiaStringa = MiaStringa & "  " & i.ToString & ")  " & xp1.ToString & "   +   " & xp2.ToString & "  =" & vbCrLf
            End If
        End If
        MiaStringa = MiaStringa & vbCrLf
        Return MiaStringa
    End Function
    ''' <summary>
    ''' Decimal multiplication for levels 7 to 10. `a` and `b` bound the factors before scaling; any
    ''' other level gives 0 x 0.
    ''' </summary>
    Public Function MoltiDecimale(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Integer, _
    ByVal b As Integer, ByVal c As Integer) As String
        Dim xp1, xp2 As Double
        Dim pt() As Integer
        Dim ipt As Integer

        If livello = 7 Then
            ' Level 7: both factors are in tenths, so draws of 23 and 4 give 2.3 x 0.4.
            xp1 = CInt(Rnd() * a) / 10
            xp2 = CInt(Rnd() * b) / 10
        ElseIf livello = 8 Then ' Molti Decimale
            Dim i1 As Integer

            ' `i1` is 0..2, and the second factor is scaled by one place less. `i1 = 0` divides by
            ' 0.1 (10 ^ -1), so draws 7 and 3 give 7 x 30; `i1 = 2` gives 0.07 x 0.3.
            i1 = CInt(Rnd() * 2)
            xp1 = CInt(Rnd() * a) / 10 ^ i1
            xp2 = CInt(Rnd() * b) / 10 ^ (i1 - 1)
        ElseIf livello = 9 Then ' Molti Decimale
            ReDim pt(1)
            For ipt = 0 To 1
                ' Level 9: each factor independently gets 0..2 decimals.
                pt(ipt) = CInt(Rnd() * 2)
            Next
            xp1 = CInt(Rnd() * a) / 10 ^ pt(0)
            xp2 = CInt(Rnd() * b) / 10 ^ pt(1)
        ElseIf livello = 10 Then ' Molti Decimale
            ReDim pt(1)
            For ipt = 0 To 1
                ' Level 10: each factor independently gets 1..3 decimals.
                pt(ipt) = CInt(Rnd() * 2) + 1
            Next
            xp1 = CInt(Rnd() * a) / 10 ^ pt(0)
            xp2 = CInt(Rnd() * b) / 10 ^ pt(1)
        End If
        risultato(NumP, i, xp1, xp2, 0, 2)

        If i.ToString.Length = 2 Then
            MiaStringa = MiaStringa & i.ToString & ")  " & xp1.ToString & "   x   " & xp2.ToString & "  =" & vbCrLf
        Else
            MiaStringa = MiaStringa & "  " & i.ToString & ")  " & xp1.ToString & "   x   " & xp2.ToString & "  =" & vbCrLf
        End If
        MiaStringa = MiaStringa & vbCrLf
        Return MiaStringa
    End Function

    ''' <summary>
    ''' Integer multiplication. Levels below 6 draw factors from 0..a and 0..b, and level 6
    ''' multiplies by a power of ten; above level 6 both factors stay 0.
    ''' </summary>
    Public Function Moltiplicazione(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Integer, _
    ByVal b As Integer, ByVal c As Integer) As String
        Dim op1, op2 As Integer
        Dim rnd3 As Integer

        If livello < 6 Then
            ' The used-pair table is consulted only while `a` is below 99, which keeps `op1`
            ' inside its 0..99 index range; `b` must then also stay at or below 99.
            If a < 99 Then
                Do
                    op1 = CInt(Rnd() * a)
                    op2 = CInt(Rnd() * b)
                Loop While Daidifferent(op1, op2) <> 0
                Daidifferent(op1, op2) = 1
            Else
                op1 = CInt(Rnd() * a)
                op2 = CInt(Rnd() * b)
            End If
        ElseIf livello = 6 Then
            ' `rnd3` is 1..3, so the second factor is 10, 100 or 1000, giving problems such as 47
            ' x 100.
            rnd3 = CInt(Rnd() * 2) + 1
            op1 = CInt(Rnd() * a)
            op2 = CInt(10 ^ rnd3)
        End If
        risultato(NumP, i, op1, op2, 0, 2)
        If i.ToString.Length = 2 Then
            MiaStringa = MiaStringa & i.ToString & ")  " & op1.ToString & "   x   " & op2.ToString & "  =" & vbCrLf
        Else
            MiaStringa = MiaStringa & "  " & i.ToString & ")  " & op1.ToString & "   x   " & op2.ToString & "  =" & vbCrLf
        End If
        MiaStringa = MiaStringa & vbCrLf
        Return MiaStringa
    End Function
    ''' <summary>
    ''' Integer subtraction arranged so the first operand is never smaller than the second, and
    ''' answers are never negative.
    ''' </summary>
    Public Function Sottrazione(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Integer, _
    ByVal b As Integer, ByVal c As Integer) As String
        Dim op1, op2, old1 As Integer
        Dim decu, deco, decu2, deco2 As Integer

        If livello = 1 Then
            Do
                op1 = CInt(Rnd() * a)
                op2 = CInt(Rnd() * b)
            Loop While Daidifferent(op1, op2) <> 0
            Daidifferent(op1, op2) = 1
            ' The swap keeps the difference non-negative. The pair is marked before swapping, so
            ' drawing (3, 8) marks that cell while the problem prints as 8 - 3.
            If op2 > op1 Then
                old1 = op1
                op1 = op2
                op2 = old1
            End If
        ElseIf livello = 2 Then
            Do
                ' Level 2 adds 10 to the first draw; the swap below still covers a second operand
                ' that comes out larger.
                op1 = CInt(Rnd() * a) + 10
                op2 = CInt(Rnd() * b)
            Loop While Daidifferent(op1, op2) <> 0
            Daidifferent(op1, op2) = 1
            If op2 > op1 Then
                old1 = op1
                op1 = op2
                op2 = old1
            End If
        ElseIf livello = 3 Then
            ' Level 3 makes each tens and units digit of the first operand at least the second's,
            ' so no borrowing is needed: 75 - 32 = 43.
            Do
                decu = CInt(Rnd() * 8) + 1
                deco = CInt(Rnd() * 8) + 1
            Loop While decu < deco
            Do
                decu2 = CInt(Rnd() * 8) + 1
                deco2 = CInt(Rnd() * 9)
            Loop While decu2 < deco2
            op1 = decu * 10 + decu2
            op2 = deco * 10 + deco2
        ElseIf livello = 4 Then
            Do
                ' Level 4 keeps the tens digits ordered but leaves the units free, retrying the
                ' whole pair until `op1 >= op2`. Borrowing then occurs: 52 - 38 = 14.
                Do
                    decu = CInt(Rnd() * 8) + 1
                    deco = CInt(Rnd() * 8) + 1
                Loop While decu < deco
                decu2 = CInt(Rnd() * 8) + 1
                deco2 = CInt(Rnd() * 9)
                op1 = decu * 10 + decu2
                op2 = deco * 10 + deco2
            Loop While op1 < op2
        Else
            ' Other levels draw freely from 0..a and 0..b, then swap into order.
            op1 = CInt(Rnd() * a)
            op2 = CInt(Rnd() * b)
            If op2 > op1 Then
                old1 = op1
                op1 = op2
                op2 = old1
            End If
        End If
        ' `xs = 1` selects the subtraction branch, formatted with up to three decimals.
        risultato(NumP, i, op1, op2, 0, 1)

        If i.ToString.Length = 2 Then
            MiaStringa = MiaStringa & i.ToString & ")  " & op1.ToString & _
                "   -   " & op2.ToString & "  =" & vbCrLf
        Else
            MiaStringa = MiaStringa & "  " & i.ToString & ")  " & op1.ToString & _
                "   -   " & op2.ToString & "  =" & vbCrLf
        End If
        MiaStringa = MiaStringa & vbCrLf
        Return MiaStringa
    End Function
    ''' <summary>
    ''' Decimal subtraction for levels 7 to 10, ordered so the first operand is the larger; at any
    ''' other level the problem is 0 - 0.
    ''' </summary>
    Public Function SottDecimale(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Double, _
    ByVal b As Double, ByVal c As Integer) As String
        Dim temp, xp1, xp2 As Double
        Dim decu, deco, decu2, deco2, decu3 As Integer
        Dim pt() As Integer

        If livello = 7 Then
            ' Level 7 builds units.tenths operands with digit-wise order as in integer level 3, so
            ' no borrowing: 7.5 - 3.2 = 4.3.
            Do
                decu = CInt(Rnd() * 8) + 1
                deco = CInt(Rnd() * 8) + 1
            Loop While decu < deco
            Do
                decu2 = CInt(Rnd() * 8) + 1
                deco2 = CInt(Rnd() * 9)
            Loop While decu2 < deco2
            xp1 = decu + decu2 / 10
            xp2 = deco + deco2 / 10
            If xp2 > xp1 Then
                temp = xp1
                xp1 = xp2
                xp2 = temp
            End If
        ElseIf livello = 8 Then
            ' Level 8: tenths drawn from 0..a/10 and 0..b/10, then swapped into order.
            xp1 = CInt(Rnd() * a) / 10
            xp2 = CInt(Rnd() * b) / 10
            If xp2 > xp1 Then
                temp = xp1
                xp1 = xp2
                xp2 = temp
            End If
        ElseIf livello = 9 Then
            ' Level 9: both operands share the same 1..3 decimals, drawn from 0..a before scaling.
            decu3 = CInt(Rnd() * 2) + 1
            xp1 = CInt(Rnd() * a) / 10 ^ decu3
            xp2 = CInt(Rnd() * a) / 10 ^ decu3
            If xp2 > xp1 Then
                temp = xp1
                xp1 = xp2
                xp2 = temp
            End If
        ElseIf livello = 10 Then ' Sottr decimale
            Dim ipt As Integer
            ' Level 10: each operand gets its own 1..3 decimals, for example 4.5 - 1.27.
            ReDim pt(1)
            For ipt = 0 To 1
                pt(ipt) = CInt(Rnd() * 2) + 1
            Next
            xp1 = CInt(Rnd() * a) / 10 ^ pt(0)
            xp2 = CInt(Rnd() * a) / 10 ^ pt(1)
            If xp2 > xp1 Then
                temp = xp1
                xp1 = xp2
                xp2 = temp
            End If
        End If
        risultato(NumP, i, xp1, xp2, 0, 1)

        If i.ToString.Length = 2 Then
            MiaStringa = MiaStringa & i.ToString & ")  " & xp1.ToString & "   -   " & xp2.ToString & "  =" & vbCrLf
        Else
            MiaStringa = MiaStringa & "  " & i.ToString & ")  " & xp1.ToString & "   -   " & xp2.ToString & "  =" & vbCrLf
        End If
        MiaStringa = MiaStringa & vbCrLf
        Return MiaStringa
    End Function
    ''' <summary>
    ''' Integer division problems; `risultato` answers them with quotient and remainder up to level
    ''' 6. Above level 6 both operands are left at 0.
    ''' </summary>
    Public Function Divisione(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Double, _
    ByVal b As Double, ByVal c As Double) As String
        Dim op1, op2, old1 As Integer
        Dim pot10 As Integer
        Dim decu2 As Object


        If livello = 1 Then
            Do
                ' `pot10` is 1..6 and `op1 = k * pot10 + pot10` with `k` in 0..4, so the dividend
                ' is 1 to 5 times the divisor and divides exactly: `pot10 = 4`, `k = 2` gives 12 :
                ' 4 = 3, R= 0.
                pot10 = CInt(Rnd() * 5) + 1
                op1 = CInt(Rnd() * 4) * pot10 + pot10
                op2 = pot10
            Loop While Daidifferent(op1, op2) <> 0
            Daidifferent(op1, op2) = 1
        ElseIf livello > 1 And livello < 6 Then   ' LIVELLO OPERAZIONI RESTO
            If a < 99 Then
                Do
                    ' The dividend starts at 6 and the divisor at 1, so the divisor is never 0.
                    ' Both values must stay within the table's 0..99 range.
                    op1 = CInt(Rnd() * a) + 6
                    op2 = CInt(Rnd() * b) + 1
                Loop While Daidifferent(op1, op2) <> 0
                Daidifferent(op1, op2) = 1
            Else
                ' Larger ranges skip the table, draw both values from 1 up and swap so the
                ' dividend is the larger.
                op1 = CInt(Rnd() * a) + 1
                op2 = CInt(Rnd() * b) + 1
                If op2 > op1 Then
                    old1 = op1
                    op1 = op2
                    op2 = old1
                End If
            End If
        ElseIf livello = 6 Then   ' LIVELLO OPERAZIONI Decimale
            ' Level 6 divides a number from 800 up by 10, 100, 1000 or 10000 (`decu2` is 1..4).
            ' For example, 845 : 100 answers 8 R= 45.
            op1 = CInt(Rnd() * a) + 800
            decu2 = CInt(Rnd() * 3) + 1
            op2 = CInt(10 ^ decu2)
        End If
        risultato(NumP, i, op1, op2, 0, 3)
        ' Levels 1 and 6 and above print the problem without a remainder slot; levels 2-5 add an
        ' "R=" blank for the pupil to fill in.
        If livello = 1 Or livello > 5 Then
            If i.ToString.Length = 2 Then
                MiaStringa = MiaStringa & i.ToString & ")  " & op1.ToString & _
                    "   :   " & op2.ToString & "  =" & vbCrLf
            Else
                MiaStringa = MiaStringa & "  " & i.ToString & ")  " & op1.ToString & _
                    "   :   " & op2.ToString & "  =" & vbCrLf
            End If
        Else
            If i.ToString.Length = 2 Then
                MiaStringa = MiaStringa & i.ToString & ")  " & op1.ToString & _
                    "   :   " & op2.ToString & "  =            R=" & vbCrLf
            Else
                MiaStringa = MiaStringa & "  " & i.ToString & ")  " & op1.ToString & _
                    "   :   " & op2.ToString & "  =            R=" & vbCrLf
            End If
        End If
        MiaStringa = MiaStringa & vbCrLf
        Return MiaStringa
    End Function
    ''' <summary>
    ''' Division answered to two decimals. Each level raises the minimum dividend and divisor: level
    ''' 7 from 100 and 1, level 8 from 800 and 10, any other level from 800 and 70, so the divisor
    ''' is never 0.
    ''' </summary>
    Public Function DiviDecimale(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Double, _
    ByVal b As Double, ByVal c As Double) As String
        Dim op1, op2 As Double

        If livello = 7 Then
            op1 = CInt(Rnd() * a) + 100
            op2 = CInt(Rnd() * b) + 1
        ElseIf livello = 8 Then
            op1 = CInt(Rnd() * a) + 800
            op2 = CInt(Rnd() * b) + 10
        Else
            op1 = CInt(Rnd() * a) + 800
            op2 = CInt(Rnd() * b) + 70
        End If
        risultato(NumP, i, op1, op2, 0, 3)

        If i.ToString.Length = 2 Then
            MiaStringa = MiaStringa & i.ToString & ")  " & op1.ToString & _
                "   :   " & op2.ToString & "  =" & vbCrLf
        Else
            MiaStringa = MiaStringa & "  " & i.ToString & ")  " & op1.ToString & _
                "   :   " & op2.ToString & "  =" & vbCrLf
        End If
        MiaStringa = MiaStringa & vbCrLf
        Return MiaStringa
    End Function

    ''' <summary>
    ''' Dispatches toolbar buttons by position: 1 draws the selected sheet on screen, 2 opens a
    ''' print preview, 3 prints, 5 chooses the font. Other positions match no case and do nothing.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Verifica quale bottone della toolbar è stato premuto.

        Select Case ToolBar1.Buttons.IndexOf(e.Button)
            ' Visualizza Preview
            Case 1
                ' Each V_item routine draws a fresh random version into RTB, so the sheet on
                ' screen and a later printout differ.
                If RadioButton1.Checked Then
                    RTB.Clear()
                    V_item_1()
                ElseIf RadioButton2.Checked Then
                    RTB.Clear()
                    V_item_2()
                ElseIf RadioButton3.Checked Then
                    RTB.Clear()
                    V_item_3()
                ElseIf RadioButton4.Checked Then
                    RTB.Clear()
                    V_item_4()
                ElseIf RadioButton5.Checked Then
                    RTB.Clear()
                    V_item_5()
                ElseIf RadioButton6.Checked Then
                    RTB.Clear()
                    V_item_6()
                End If

            Case 2
                Dim printPreviewDialog1 As New PrintPreviewDialog()

                ' With no radio button checked, `Document` stays Nothing, the `PrintController`
                ' access below throws, and the catch shows the printer message.
                Try
                    ' Assegno all'oggetto dialogo di preview il documento da stampare tra quelli disponibili
                    If RadioButton1.Checked Then
                        printPreviewDialog1.Document = Item_1
                    ElseIf RadioButton2.Checked Then
                        printPreviewDialog1.Document = Item_2
                    ElseIf RadioButton3.Checked Then
                        printPreviewDialog1.Document = Item_3
                    ElseIf RadioButton4.Checked Then
                        printPreviewDialog1.Document = Item_4
                    ElseIf RadioButton5.Checked Then
                        printPreviewDialog1.Document = Item_5
                    ElseIf RadioButton6.Checked Then
                        printPreviewDialog1.Document = Item_6
                    End If
                    ' The preview dialog renders its pages by calling the matching PrintPage
                    ' handler, which produces new random content.
                    ' Under Mono the preview prints through its own controller only when the document
                    ' has none, or one other than the status dialog that a Stampa leaves, and it leaves
                    ' its own one behind. So the document goes into the preview with none and gets its
                    ' own one back after it.
                    Dim controllo As PrintController = printPreviewDialog1.Document.PrintController
                    printPreviewDialog1.Document.PrintController = Nothing
                    printPreviewDialog1.ShowDialog()
                    printPreviewDialog1.Document.PrintController = controllo
                Catch exc As Exception
                    MessageBox.Show("An error occurred while trying to load the document for " + _
                        "Print Preview. Make sure you currently have access to a printer. A printer " + _
                        "must be connected and accessible for Print Preview to work.", _
                         Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case 3
                ' Stampa
                Dim classPrintDialog As System.Windows.Forms.PrintDialog = New System.Windows.Forms.PrintDialog

                ' Seleziona il documento da stampare tra quelli disponibili
                If RadioButton1.Checked Then
                    classPrintDialog.Document = Item_1
                ElseIf RadioButton2.Checked Then
                    classPrintDialog.Document = Item_2
                ElseIf RadioButton3.Checked Then
                    classPrintDialog.Document = Item_3
                ElseIf RadioButton4.Checked Then
                    classPrintDialog.Document = Item_4
                ElseIf RadioButton5.Checked Then
                    classPrintDialog.Document = Item_5
                ElseIf RadioButton6.Checked Then
                    classPrintDialog.Document = Item_6
                End If
                ' `Print` runs the same PrintPage handler again, so the printed page is another
                ' random draw, not the one seen in any preview.
                If classPrintDialog.ShowDialog() = DialogResult.OK Then
                    classPrintDialog.Document.Print()
                End If

            Case 5
                ' Visualizza finestra selezioni font 
                ' e imposta font selezionato
                Dim fd As FontDialog = Me.FontDialog1
                fd.ShowDialog()
                ' The chosen font drives every later sheet, screen preview and answer printout,
                ' and it sets the pagination line height.
                MyFont = fd.Font
                RTB.Font = fd.Font
                fd = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' Prints a 4 x 4 grid labelled A-D and 1-4, then seven instructions that each pair a distinct
    ''' picture with a distinct cell where the pupil draws it.
    ''' </summary>
    Private Sub Item_1_PrintPage( _
       ByVal sender As Object, _
       ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
       Handles Item_1.PrintPage

        ' Reseeds from the system timer, so each printed page gets a different draw.
        Randomize()
        Dim xs, ys, xlarg, yaltz As Integer
        Dim i, j As Integer
        Dim layout As New RectangleF
        Dim LC(15), gruppo(3, 3), dp As Integer
        Dim AreaRet As Rectangle
        Dim f1 As Bitmap
        Dim f As New Bitmap("files/images/varie/0.png")
        Dim diax, diay As Integer
        Dim format As New StringFormat(StringFormatFlags.LineLimit)

        Dim righe() As String = {"A", "B", "C", "D"}
        Dim colonne() As String = {"1", "2", "3", "4"}
        ' Ottengo le impostazioni della pagina per il documento
        With Me.pgraf.DefaultPageSettings
            ' Ottengo l'altezza della pagina
            yaltz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            ' Ottengo la larghezza della pagina
            xlarg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            ' Definisco il punto in cui iniziare 
            ' e scrivere il testo
            ys = .Margins.Top
            ' Geometry comes from `pgraf.DefaultPageSettings`, not from `e.PageSettings`, so all
            ' sheets share one page layout.
            xs = .Margins.Left
        End With
        ' Definisco l'area della pagina dove scrivere il testo
        layout = New RectangleF(xs, ys, xlarg, yaltz)
        ' Stampo l'intestazione
        e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, xs, ys)
        ' in y
        ys = ys + 50
        'in z
        xs = 150
        ' Cells are 100 wide and 120 tall. Each row letter sits left of the grid at the row's
        ' middle (`ys + 120 * j + 60`), and each column digit sits above the middle of its column.
        For j = 0 To 3
            ' Disegno lettera di riferimento delle righe
            e.Graphics.DrawString(righe(j), MyFont, Brushes.Green, xs - 20, ys + (120 * (j + 1) - 60))
            For i = 0 To 3
                If j = 0 Then
                    e.Graphics.DrawString(colonne(i), MyFont, Brushes.Green, xs + (100 * (i + 1) - 50), ys - 20)
                End If
                AreaRet = New Rectangle(xs + (100 * i), ys + (120 * j), 100, 120)
                e.Graphics.DrawRectangle(Pens.Blue, AreaRet)
            Next
        Next
        ' Instructions start 500 below the grid top, just under its 480-pixel height (4 rows of
        ' 120).
        ys = ys + 500
        xs = xs - 50
        For i = 0 To 15
            LC(i) = 0
        Next
        For j = 0 To 3
            For i = 0 To 3
                gruppo(j, i) = 0
            Next
        Next
        ' Seven draws from ten pictures (0..9) and from sixteen cells can always be made distinct,
        ' so both GoTo retry loops eventually end.
        For j = 0 To 6
ripeti:
            dp = CInt(Rnd() * 9)
            If LC(dp) = 0 Then
                LC(dp) = 1
                ' Carico immagine
            Else
                GoTo ripeti
            End If
            ' Picture `dp` loads from files/images/varie relative to the working directory, which
            ' the comparison sheets must have left at the program root.
            f1 = New Bitmap("files/images/varie/" & dp & ".png")
            ' disegno
            Dim yi As Integer = ys + (60 * j)
xc:
            diax = CInt(Rnd() * 3)
            diay = CInt(Rnd() * 3)
            If gruppo(diax, diay) <> 0 Then
                GoTo xc
            Else
                gruppo(diax, diay) = 1
            End If
            ' The gap in the sentence leaves room for the picture drawn 90 pixels to the right;
            ' instruction lines are 60 apart.
            e.Graphics.DrawString("Disegna un               in  " & righe(diax) & colonne(diay), MyFont, Brushes.Blue, xs, yi + 30)
            e.Graphics.DrawImage(f1, xs + 90, yi)

        Next j

    End Sub
    ''' <summary>
    ''' Prints a 4 x 5 grid of lines and seven instructions, each telling the pupil to stick a named
    ''' item into a distinct cell, followed by the seven pictures in a row.
    ''' </summary>
    Private Sub Item_2_PrintPage( _
    ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles Item_2.PrintPage
        Randomize()
        Dim xs, i, j, y, z, aaltz, qq As Integer
        Dim layout As New RectangleF
        Dim LC(9), gruppo(3, 4), alxc, larg, altz As Integer
        Dim f1 As Bitmap
        Dim f As New Bitmap("files/images/varie/0.png")
        Dim diax, diay As Integer
        Dim format As New StringFormat(StringFormatFlags.LineLimit)
        ' Ottengo le impostazioni della pagina per il documento
        With Me.pgraf.DefaultPageSettings
            ' Ottengo l'altezza della pagina
            altz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            ' Ottengo la larghezza della pagina
            larg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            ' Definisco il punto in cui iniziare 
            ' e scrivere il testo
            y = .Margins.Top
            xs = .Margins.Left
            z = .Margins.Right
        End With
        ' Definisco l'area della pagina dove scrivere il testo
        layout = New RectangleF(xs, y, larg, altz)

        aaltz = altz \ 7
        alxc = larg \ 10
        Dim righe() As String = {"A", "B", "C", "D"}
        Dim colonne() As String = {"1", "2", "3", "4", "5"}
        ' `elementi(k)` names picture k.png in files/images/varie, because the same index `qq`
        ' selects both, so the list order must follow the image numbering.
        Dim elementi() As String = {" la pera ", " il fiore ", " l'ape ", " il dado ", " il cappello ", " il fungo ", " la palla ", " il pesciolino ", " la farfalla ", " la mela "}
        e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, xs, y)
        ' inizio ys ossia posizione in y
        y = y + 100
        ' Row labels and horizontal lines fall every 120 pixels; the column loop below places
        ' labels and vertical lines every 100.
        For j = 0 To 3
            ' Disegno lettera di riferimento delle righe
            e.Graphics.DrawString(righe(j), MyFont, Brushes.Green, xs - 20, y + (120 * (j + 1) - 60))
            ' Righe
            e.Graphics.DrawLine(Pens.Blue, xs, y + (120 * (j + 1) - 50), larg, y + (120 * (j + 1) - 50))
        Next
        For i = 0 To 4
            ' Disegno lettera di riferimento delle colonne
            e.Graphics.DrawString(colonne(i), MyFont, Brushes.Green, xs + (100 * (i + 1) - 60), y - 20)
            'colonne
            e.Graphics.DrawLine(Pens.Blue, xs + (100 * (i + 1) - 50), y, xs + (100 * (i + 1) - 50), y + 520)
        Next
        ' The instruction block starts 580 below the grid top. Its lines are 30 apart, and the
        ' pictures sit in one row 270 below the first line, 80 pixels apart.
        y = y + 580
        ReDim LC(9)
        ReDim gruppo(3, 4)
        For i = 0 To 9
            LC(i) = 0
        Next
        For j = 0 To 3
            For i = 0 To 4
                gruppo(j, i) = 0
            Next
        Next
        ' Seven of the ten pictures and seven of the twenty cells are chosen without repeats, so
        ' both retry loops end.
        For j = 0 To 6
ripeti:
            qq = CInt(Rnd() * 9)
            If LC(qq) = 0 Then
                LC(qq) = 1
                ' Carico immagine
            Else
                GoTo ripeti
            End If
            f1 = New Bitmap("files/images/varie/" & qq & ".png")
            ' disegno
            Dim yi As Integer = y - 30
xc:
            diax = CInt(Rnd() * 3)
            diay = CInt(Rnd() * 4)

            If gruppo(diax, diay) <> 0 Then
                GoTo xc
            Else
                gruppo(diax, diay) = 1
            End If
            e.Graphics.DrawString("Incolla" & elementi(qq) & "in  " & righe(diax) & colonne(diay), MyFont, Brushes.Blue, xs, yi + j * 30)
            e.Graphics.DrawImage(f1, xs + (j * 80), yi + 270)

        Next j
    End Sub
    ''' <summary>
    ''' Prints six rows, each with an instruction, a picture to draw once per bead, and a random
    ''' count and color passed to `Abacus.Abaco.DaiAbaco`.
    ''' </summary>
    Private Sub Item_3_PrintPage( _
    ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles Item_3.PrintPage
        Randomize()
        Dim i, j, y, z, yz, qq As Integer
        Dim layout As New RectangleF
        Dim yt, altz, maxrang As Integer
        Dim f1 As Bitmap
        Dim f As New Bitmap("files/images/varie/0.png")
        Dim diax, colorint, larg, aaltrg As Integer
        Dim format As New StringFormat(StringFormatFlags.LineLimit)
        Dim ypar As Integer
        Dim colore As System.Drawing.Color
        Dim av As Abacus.Abaco
        Dim ImmagineList(25) As Boolean
        Dim stringa As String
        ' Ottengo le impostazioni della pagina per il documento
        With Me.pgraf.DefaultPageSettings
            ' Ottengo l'altezza della pagina
            altz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            ' Ottengo la larghezza della pagina
            larg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            ' Definisco il punto in cui iniziare 
            ' e scrivere il testo
            y = .Margins.Left
            yt = .Margins.Top
            z = .Margins.Right
        End With
        ' Definisco l'area della pagina dove scrivere il testo
        layout = New RectangleF(y, yt, larg, altz)
        ' Rows are a seventh of the printable height apart and start 80 below it: with `altz =
        ' 1000`, `aaltrg = 142`, and the rows fall at 222, 364 and so on up to 932.
        aaltrg = altz \ 7
        yz = larg \ 10
        ' `maxrang` holds the previous row's count; starting it at 7 only bars 7 from the first
        ' row.
        maxrang = 7
        stringa = "DISEGNA UN                PER CIASCUN PALLINO DELL'ABACO "

        'Viene inizializzata a false per ogni valore possibile
        For i = 0 To 25
            ImmagineList(i) = False
        Next i

        e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, y, yt)

        For j = 1 To 6
            ypar = j * aaltrg + 80
            Do
                ' Six pictures from the fifteen numbered 0..14, without repeats, so the loop
                ' always ends.
                qq = CInt(Rnd() * 14)
            Loop While ImmagineList(qq)
            ImmagineList(qq) = True ' If the card is not present it follows that it is set as a selected and thus we set as taken (True)

            f1 = New Bitmap("files/images/varie/" & qq & ".png")
            e.Graphics.DrawString(stringa, MyFont, Brushes.Blue, y, ypar)
            e.Graphics.DrawImage(f1, 215, ypar - 10)

            Do
                ' Bead count 0..9, redrawn until it differs from the previous row's, so
                ' consecutive rows never ask for the same number.
                diax = CInt(Rnd() * 9)
            Loop While diax = maxrang
            maxrang = diax
            ' Sceglie un numero di pallini da disegnare (ossia, il maggiore da rappresentare
            ' colorint = il colore da usare
            colorint = CInt(Rnd() * 9)
            ' `colorint` is 0..9 and indexes `ColorEng`.
            colore = System.Drawing.Color.FromName(ColorEng(colorint))
            av = New Abacus.Abaco
            ' `DaiAbaco` receives the page graphics, the color, the count, the left margin and a
            ' point 110 below the row text; the closing line follows 10 lower.
            av.DaiAbaco(e.Graphics, colore, diax, y, ypar + 110)
            ' linea di chiusura
            e.Graphics.DrawLine(Pens.Green, y, ypar + 120, larg, ypar + 120)
        Next

    End Sub

    ''' <summary>
    ''' Prints an instruction and six rows, each with a random number of pictures and an abacus
    ''' requested from `DaiAbaco` with white as the color and 9 as the count argument.
    ''' </summary>
    Private Sub Item_4_PrintPage( _
    ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles Item_4.PrintPage
        Randomize()
        Dim i, j, y, yz, qq As Integer
        Dim layout As New RectangleF
        Dim yt, altz, maxrang As Integer
        Dim f1 As Bitmap
        Dim f As New Bitmap("files/images/varie/0.png")
        Dim larg, aaltrg, nummax, zz1 As Integer
        Dim format As New StringFormat(StringFormatFlags.LineLimit)
        Dim ypar As Integer
        Dim av As Abacus.Abaco
        Dim ImmagineList(25) As Boolean
        Dim stringa As String
        ' Ottengo le impostazioni della pagina per il documento
        With Me.pgraf.DefaultPageSettings
            ' Ottengo l'altezza della pagina
            altz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            ' Ottengo la larghezza della pagina
            larg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            ' Definisco il punto in cui iniziare 
            ' e scrivere il testo
            y = .Margins.Left
            yt = .Margins.Top
        End With
        ' Definisco l'area della pagina dove scrivere il testo
        layout = New RectangleF(y, yt, larg, altz)
        aaltrg = altz \ 7
        yz = larg \ 10
        maxrang = 7

        stringa = "COLORA  NELL'ABACO UN PALLINO PER CIASCUN ELEMENTO  "
        'Viene inizializzata a false per ogni valore possibile
        For i = 0 To 25
            ImmagineList(i) = False
        Next i

        e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, y, yt)

        e.Graphics.DrawString(stringa, MyFont, Brushes.Blue, y, yt + 35)

        For j = 1 To 6
            ypar = j * aaltrg + 70
            ' Sceglie un numero di elementi quanti ne vuole presentare
            Do
                ' Picture count 0..9, differing from the previous draw. Pictures may repeat within
                ' a row and are spaced a tenth of the printable width apart, starting one step in.
                nummax = CInt(Rnd() * 9)
            Loop While nummax = maxrang
            maxrang = nummax
            For zz1 = 1 To nummax
                qq = CInt(Rnd() * 14)
                f1 = New Bitmap("files/images/varie/" & qq & ".png")
                e.Graphics.DrawImage(f1, zz1 * yz, ypar)
            Next   ' zz1
            ' This second draw only updates `maxrang`, so the next row's picture count avoids it
            ' rather than this row's count.
            Do
                nummax = CInt(Rnd() * 10)
            Loop While nummax = maxrang
            maxrang = nummax
            av = New Abacus.Abaco
            ' Every row passes the same color, count and x position (`larg`), changing only the
            ' height.
            av.DaiAbaco(e.Graphics, Color.White, 9, larg, ypar + 110)
            ' linea di chiusura
            e.Graphics.DrawLine(Pens.Green, y, ypar + 120, larg, ypar + 120)
        Next


    End Sub

    ''' <summary>
    ''' Prints six comparison rows. Each row shows a group of pictures from one folder of a
    ''' `NomeArg1`/`NomeArg2` pair above a group from the other, then two red squares holding a
    ''' sample of each for the pupil to compare with &gt;, &lt; or =.
    ''' </summary>
    Private Sub Item_5_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Item_5.PrintPage
        Randomize()
        Dim ys, xlarg, yaltz As Integer
        Dim j, v1, z0, fileselez, y2 As Integer
        Dim layout As New RectangleF
        Dim LC(10), numdig, yjc, altz, larg, maxrang, rand1, rand2 As Integer
        Dim f As Bitmap
        Dim stringa As String
        Dim cadir As DirectoryInfo
        Dim pfotos() As Bitmap
        Dim rotaz As Object
        ' Ottengo le impostazioni della pagina per il documento
        With Me.pgraf.DefaultPageSettings
            ' Ottengo l'altezza della pagina
            altz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            ' Ottengo la larghezza della pagina
            larg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            ' Definisco il punto in cui iniziare 
            ' e scrivere il testo
            ys = .Margins.Left
            yjc = .Margins.Top
        End With
        ' Definisco l'area della pagina dove scrivere il testo
        layout = New RectangleF(ys, yjc, larg, altz)

        f = New Bitmap("files/images/cani/" & "0.png")
        yaltz = altz \ 7
        xlarg = larg \ 10
        stringa = "INSERISCI IL SEGNO magggiore(>) O minore(<) O uguale(=) TRA I DUE QUADRATI"
        Dim format As New StringFormat(StringFormatFlags.LineLimit)

        maxrang = 7
        Dim z1 As Integer

        e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, ys, yjc)
        ' Stampo stringa fissa delle istruzioni
        e.Graphics.DrawString(stringa, MyFont, Brushes.Blue, ys, yjc + 35)
        ' Azzera array della eventuale selezione precedente delle cadelle di partenza
        ReDim LC(10)
        For z1 = 0 To numdig
            LC(z1) = 0
        Next
        For j = 1 To 6
            ' Inizio scheda
            yjc = j * yaltz + 70
            Do
                ' Both group sizes are 1..6.
                rand1 = CInt(Rnd() * 5) + 1
                rand2 = CInt(Rnd() * 5) + 1
            Loop While Not (Not (rand1 = 0) Or Not (rand2 = 0))
            ' Assegno i due numeri a caso come numero elementi
            Do
                ' `fileselez` is 0..5 and `LC` bars reuse, so the six rows use all six folder
                ' pairs once each, in random order.
                fileselez = CInt(Rnd() * (NomeArg1.Length - 1))
            Loop While LC(fileselez) <> 0
            LC(fileselez) = 1
            ' From the second row on, the working directory is still inside the previous row's
            ' NomeArg2 folder, three levels below the root, so it climbs back first.
            If j > 1 Then  ' Risalgo alla directory iniziale 
                ChDir("..\..\..")
            End If
            ' Entering the folder lets pictures load by bare names such as 3.png. Every path here
            ' assumes the working directory was the program root when printing started.
            ChDir(".\files\images\" & NomeArg1(fileselez))
            ' carico info directory ( sono nella cartella contenuta in ( fileselez )
            cadir = New DirectoryInfo(CurDir)
            ' ottiene il numero dei file contenuti in essa
            numdig = cadir.GetFiles().Length
            ReDim pfotos(1)
            For v1 = 1 To rand1
                ' `y2` spans 0..numdig-1, using the same round-half-to-even mapping as the other
                ' draws.
                y2 = CInt(Rnd() * (numdig - 1))  ' Sceglie immagine dalla cartella corrente
                f = New Bitmap(y2 & ".png")
                ' `z0` is 0 when `Rnd()` is at most 0.5 (0.5 rounds to even 0) and 1 otherwise,
                ' choosing between a mirrored and an unchanged picture.
                z0 = CInt(Rnd() * 1)
                If z0 = 0 Then
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipX

                Else
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipNone

                End If
                f.RotateFlip(rotaz)
                ' The first group lies on the row line, starting a tenth of the width in plus 10;
                ' the second group lies 70 lower.
                e.Graphics.DrawImage(f, v1 * xlarg + 10, yjc)
            Next   ' v1
            ' The last picture drawn in the first group becomes that group's sample in its square.
            pfotos(1) = f
            ' Climbs from files\images\<folder> back to the root before entering the paired
            ' folder.
            ChDir("..\..\..")   ' Risalgo di tre directory
            ChDir(".\files\images\" & NomeArg2(fileselez))
            ' carico info directory ( sono nella cartella contenuta in ( fileselez )
            cadir = New DirectoryInfo(CurDir)
            ' ottiene il numero dei file contenuti in essa
            numdig = cadir.GetFiles().Length
            If rand2 = 0 Then
                f = New Bitmap("0.png")
            End If
            For v1 = 1 To rand2
                y2 = CInt(Rnd() * (numdig - 1))  ' Sceglie immagine dalla cartella corrente
                f = New Bitmap(y2 & ".png")
                z0 = CInt(Rnd() * 1)
                If z0 = 0 Then
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipX

                Else
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipNone

                End If
                f.RotateFlip(rotaz)
                e.Graphics.DrawImage(f, v1 * xlarg, yjc + 70)
            Next   ' v1
            ' Likewise, the second group's last picture becomes its sample.
            pfotos(0) = f
            Dim imm As Integer
            Do
                z1 = CInt(Rnd() * 10)
            Loop While z1 = maxrang
            maxrang = z1
            ' `imm = 0` puts the second group's sample in the square nearest the right edge (`larg
            ' - 30`), and `imm = 1` puts the first group's 90 pixels to its left. Each picture is
            ' scaled to 50 x 50 inside a 60 x 60 square.
            For imm = 0 To 1
                e.Graphics.DrawRectangle(Pens.Red, New Rectangle((larg - (imm * 90 + 30)), yjc, 60, 60))
                e.Graphics.DrawImage(pfotos(imm), New Rectangle((larg - (imm * 90 + 27)), yjc + 3, 50, 50))

            Next

            ' linea di chiusura
            e.Graphics.DrawLine(Pens.Green, ys, yjc + 120, larg, yjc + 120)

        Next
        ' Returns to the program root after the last row, so relative paths such as
        ' files/images/varie resolve again.
        ChDir("..\..\..")
    End Sub
    ''' <summary>
    ''' Prints six rows, each with two picture groups from a paired folder and an abacus, under the
    ''' instruction asking how many more pictures one group has.
    ''' </summary>
    Private Sub Item_6_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Item_6.PrintPage
        ' Clears the on-screen preview area to white while this page prints; `g1` is disposed at
        ' the end.
        Dim g1 As System.Drawing.Graphics = Me.RTB.CreateGraphics
        g1.Clear(System.Drawing.Color.White)
        Randomize()
        Dim ys, xlarg, yaltz As Integer
        Dim j, v1, z0, fileselez, y2 As Integer
        Dim layout As New RectangleF
        Dim LC(10), numdig, yjc, altz, larg, maxrang, rand1, rand2 As Integer
        Dim f As Bitmap
        Dim stringa As String
        Dim cadir As DirectoryInfo
        Dim av As Abacus.Abaco
        Dim rotaz As Object
        ' Ottengo le impostazioni della pagina per il documento
        With Me.pgraf.DefaultPageSettings
            ' Ottengo l'altezza della pagina
            altz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            ' Ottengo la larghezza della pagina
            larg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            ' Definisco il punto in cui iniziare 
            ' e scrivere il testo
            ys = .Margins.Left
            yjc = .Margins.Top
        End With
        ' Definisco l'area della pagina dove scrivere il testo
        layout = New RectangleF(ys, yjc, larg, altz)

        f = New Bitmap("files/images/cani/" & "0.png")
        yaltz = altz \ 7
        xlarg = larg \ 10
        stringa = "Quanti di più? Colora un pallino per ciascun elemento in più."
        Dim format As New StringFormat(StringFormatFlags.LineLimit)

        maxrang = 7
        Dim z1 As Integer


        e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, ys, yjc)
        ' Stampo stringa fissa delle istruzioni
        e.Graphics.DrawString(stringa, MyFont, Brushes.Blue, ys, yjc + 35)
        ' Azzera array della eventuale selezione precedente delle cadelle di partenza
        ReDim LC(10)
        For z1 = 0 To numdig
            LC(z1) = 0
        Next
        For j = 1 To 6
            ' Inizio scheda
            yjc = j * yaltz + 70
            Do
                ' Group sizes are 1..9. The loop redraws only when both are 1, so at least one
                ' group has two or more pictures.
                rand1 = CInt(Rnd() * 8) + 1
                rand2 = CInt(Rnd() * 8) + 1
            Loop While Not ((rand1 > 1) Or (rand2 > 1))
            ' Assegno i due numeri a caso come numero elementi
            Do
                fileselez = CInt(Rnd() * (NomeArg1.Length - 1))
            Loop While LC(fileselez) <> 0
            LC(fileselez) = 1
            ' The same working-directory discipline as `Item_5_PrintPage` applies: climb back at
            ' each later row, enter the NomeArg1 folder, climb out, enter the NomeArg2 folder.
            If j > 1 Then  ' Risalgo alla directory iniziale 
                ChDir("..\..\..")
            End If
            ChDir(".\files\images\" & NomeArg1(fileselez))
            ' carico info directory ( sono nella cartella contenuta in ( fileselez )
            cadir = New DirectoryInfo(CurDir)
            ' ottiene il numero dei file contenuti in essa
            numdig = cadir.GetFiles().Length
            For v1 = 1 To rand1
                y2 = CInt(Rnd() * (numdig - 1))  ' Sceglie immagine dalla cartella corrente
                f = New Bitmap(y2 & ".png")
                z0 = CInt(Rnd() * 1)
                If z0 = 0 Then
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipX

                Else
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipNone

                End If
                f.RotateFlip(rotaz)
                e.Graphics.DrawImage(f, v1 * xlarg + 10, yjc)
            Next   ' v1
            ChDir("..\..\..")   ' Risalgo di tre directory
            ChDir(".\files\images\" & NomeArg2(fileselez))
            ' carico info directory ( sono nella cartella contenuta in ( fileselez )
            cadir = New DirectoryInfo(CurDir)
            ' ottiene il numero dei file contenuti in essa
            numdig = cadir.GetFiles().Length
            For v1 = 1 To rand2
                y2 = CInt(Rnd() * (numdig - 1))  ' Sceglie immagine dalla cartella corrente
                f = New Bitmap(y2 & ".png")
                z0 = CInt(Rnd() * 1)
                If z0 = 0 Then
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipX

                Else
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipNone

                End If
                f.RotateFlip(rotaz)
                e.Graphics.DrawImage(f, v1 * xlarg, yjc + 70)
            Next   ' v1

            ' Abaco
            Do
                z1 = CInt(Rnd() * 10)
            Loop While z1 = maxrang
            maxrang = z1
            av = New Abacus.Abaco
            ' Every row passes white, count 9 and x = larg to `DaiAbaco`; only the height changes.
            av.DaiAbaco(e.Graphics, Color.White, 9, larg, yjc + 110)
            ' linea di chiusura
            e.Graphics.DrawLine(Pens.Green, ys, yjc + 120, larg, yjc + 120)

        Next
        ' Leaves the working directory at the program root for the image paths used elsewhere.
        ChDir("..\..\..")
        g1.Dispose()
    End Sub
    ''' <summary>
    ''' Screen version of sheet 1 drawn into RTB. The grid matches the printed one, but pictures and
    ''' cells are drawn independently, so repeats can appear, and instruction lines are 50 apart.
    ''' </summary>
    Private Sub V_item_1()
        Dim format As New StringFormat(StringFormatFlags.LineLimit)
        ' `CreateGraphics` draws straight onto the control without keeping an image, so the
        ' drawing lasts only until the control repaints.
        Dim g As System.Drawing.Graphics = Me.RTB.CreateGraphics
        g.Clear(System.Drawing.Color.White)
        Randomize()

        Dim xs, ys, xlarg, yaltz As Integer
        Dim dia, z As Integer
        Dim layout As New RectangleF
        Dim dp As Integer
        Dim AreaRet As Rectangle
        Dim f1 As Bitmap
        Dim f As New Bitmap("files/images/varie/0.png")
        Dim diax, diay As Integer
        Dim righe() As String = {"A", "B", "C", "D"}
        Dim colonne() As String = {"1", "2", "3", "4"}
        ' Ottengo le impostazioni della pagina per il documento
        With Me.pgraf.DefaultPageSettings
            ' Ottengo l'altezza della pagina
            yaltz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            ' Ottengo la larghezza della pagina
            xlarg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            ' Definisco il punto in cui iniziare 
            ' e scrivere il testo
            ys = .Margins.Left
            ' The screen layout starts at a fixed 10,10 instead of the page margins. From here the
            ' names swap roles: `xs` holds the vertical and `ys` the horizontal position.
            xs = 10
            ys = 10
        End With
        ' Definisco l'area della pagina dove scrivere il testo
        layout = New RectangleF(ys, xs, xlarg, yaltz)
        ' Stampo l'intestazione
        g.DrawString(Intestazione, MyFont, Brushes.Red, ys, xs)
        ' in y
        xs = xs + 100
        'in z
        ys = 50
        For z = 0 To 3
            ' Disegno lettera di riferimento delle righe
            g.DrawString(righe(z), MyFont, Brushes.Green, ys - 20, xs + (120 * (z + 1) - 60))
            For dia = 0 To 3
                If z = 0 Then
                    g.DrawString(colonne(dia), MyFont, Brushes.Green, ys + (100 * (dia + 1) - 50), xs - 20)
                End If
                AreaRet = New Rectangle(ys + (100 * dia), xs + (120 * z), 100, 120)
                g.DrawRectangle(Pens.Blue, AreaRet)
            Next
        Next
        xs = xs + 500
        ys = ys - 50
        For z = 0 To 6
            dp = CInt(Rnd() * 9)
            f1 = New Bitmap("files/images/varie/" & dp & ".png")
            ' disegno
            Dim yi As Integer = xs + (50 * z)
            diax = CInt(Rnd() * 3)
            diay = CInt(Rnd() * 3)
            g.DrawString("Disegna un               in  " & righe(diax) & colonne(diay), MyFont, Brushes.Blue, ys, yi + 30)
            g.DrawImage(f1, ys + 80, yi)

        Next z

        ' Releases the control's drawing surface; what was drawn stays visible.
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Screen version of sheet 2, using the instruction verb "Disegna" and no repeat checks on
    ''' pictures or cells.
    ''' </summary>
    Private Sub V_item_2()
        Dim format As New StringFormat(StringFormatFlags.LineLimit)
        Dim g As System.Drawing.Graphics = Me.RTB.CreateGraphics
        g.Clear(System.Drawing.Color.White)
        Randomize()
        Dim xs, ys As Integer
        Dim i, j, aaltz, qq As Integer
        Dim layout As New RectangleF
        Dim alxc, larg, altz As Integer
        Dim AreaRet As Rectangle
        Dim f1 As Bitmap
        Dim f As New Bitmap("files/images/varie/0.png")
        Dim diax, diay As Integer
        Dim righe() As String = {"A", "B", "C", "D"}
        Dim colonne() As String = {"1", "2", "3", "4", "5"}
        Dim elementi() As String = {" la pera ", " il fiore ", " l'ape ", " il dado ", " il cappello ", " il fungo ", " la palla ", " il pesciolino ", " la farfalla ", " la mela "}

        ' Ottengo le impostazioni della pagina per il documento
        With Me.pgraf.DefaultPageSettings
            ' Ottengo l'altezza della pagina
            altz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            ' Ottengo la larghezza della pagina
            larg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            ' Definisco il punto in cui iniziare 
            ' e scrivere il testo
            ys = .Margins.Left
            xs = 10
            ys = 10
        End With
        ' Definisco l'area della pagina dove scrivere il testo
        layout = New RectangleF(ys, xs, larg, altz)
        aaltz = altz \ 7
        alxc = larg \ 10
        ' Stampo l'intestazione
        g.DrawString(Intestazione, MyFont, Brushes.Red, ys, xs)
        ' inizio ys ossia posizione in y
        xs = xs + 100
        'in z
        ys = 50
        For j = 0 To 3
            ' Disegno lettera di riferimento delle righe
            g.DrawString(righe(j), MyFont, Brushes.Green, ys - 20, xs + (120 * (j + 1) - 10))
            ' Righe
            g.DrawLine(Pens.Blue, ys, xs + (120 * (j + 1)), larg, xs + (120 * (j + 1)))
        Next
        For i = 0 To 4
            ' Disegno lettera di riferimento delle colonne
            g.DrawString(colonne(i), MyFont, Brushes.Green, ys + (100 * (i + 1) - 10), xs - 20)
            'colonne
            g.DrawLine(Pens.Blue, ys + (100 * (i + 1)), xs, ys + (100 * (i + 1)), xs + 520)
            AreaRet = New Rectangle(ys + (100 * i), xs + (120 * j), 100, 120)

        Next
        xs = xs + 580
        ys = ys - 50
        For j = 0 To 6
            qq = CInt(Rnd() * 9)
            f1 = New Bitmap("files/images/varie/" & qq & ".png")
            ' disegno
            Dim yi As Integer = xs + (30 * j)
            diax = CInt(Rnd() * 3)
            diay = CInt(Rnd() * 4)
            g.DrawString("Disegna" & elementi(qq) & "in  " & righe(diax) & colonne(diay), MyFont, Brushes.Blue, ys, yi + 30)
            ' Pictures sit 240 below the instruction block start, 80 pixels apart.
            g.DrawImage(f1, ys + (j * 80), xs + 240)

        Next j

        g.Dispose()
    End Sub
    ''' <summary>
    ''' Screen version of sheet 3 with the same distinct pictures and changing bead counts, laid out
    ''' from the top left of RTB.
    ''' </summary>
    Private Sub V_item_3()
        Dim format As New StringFormat(StringFormatFlags.LineLimit)
        Dim g As System.Drawing.Graphics = Me.RTB.CreateGraphics
        g.Clear(System.Drawing.Color.White)
        Randomize()

        ' Disegna un numero in abaco in cui l'utente
        ' deve riprodurre un pallino per ogni elemento
        Dim xs, ys As Integer
        Dim i, j, dia, yz, qq As Integer
        Dim layout As New RectangleF
        Dim yt, altz, maxrang As Integer
        Dim f1 As Bitmap
        Dim f As New Bitmap("files/images/varie/0.png")
        Dim colorint, larg, aaltrg As Integer
        Dim ypar As Integer
        Dim colore As System.Drawing.Color
        Dim av As Abacus.Abaco
        Dim ImmagineList(25) As Boolean
        Dim stringa As String

        ' Ottengo le impostazioni della pagina per il documento
        With Me.pgraf.DefaultPageSettings
            ' Ottengo l'altezza della pagina
            altz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            ' Ottengo la larghezza della pagina
            larg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            ' Definisco il punto in cui iniziare 
            ' e scrivere il testo
            xs = .Margins.Left
            yt = 10
            ys = 10
        End With
        ' Definisco l'area della pagina dove scrivere il testo
        layout = New RectangleF(ys, yt, larg, altz)
        aaltrg = altz \ 7
        yz = larg \ 10
        maxrang = 7
        stringa = "DISEGNA UN                PER CIASCUN PALLINO DELL'ABACO "

        'Viene inizializzata a false per ogni valore possibile
        For i = 0 To 25
            ImmagineList(i) = False
        Next i

        g.DrawString(Intestazione, MyFont, Brushes.Red, ys, yt)
        ' inizio ys ossia posizione in y
        For j = 1 To 6
            ypar = j * aaltrg + 80

            Do
                qq = CInt(Rnd() * 14)
            Loop While ImmagineList(qq)
            ImmagineList(qq) = True
            f1 = New Bitmap("files/images/varie/" & qq & ".png")
            g.DrawString(stringa, MyFont, Brushes.Blue, ys, ypar)
            ' The picture goes at x = 110, closer than the printed 215, to match the text starting
            ' at x = 10.
            g.DrawImage(f1, 110, ypar - 10)

            Do
                dia = CInt(Rnd() * 9)
            Loop While dia = maxrang
            maxrang = dia
            ' Sceglie un numero di pallini da disegnare (ossia, il maggiore da rappresentare
            ' colorint = il colore da usare
            colorint = CInt(Rnd() * 9)
            colore = System.Drawing.Color.FromName(ColorEng(colorint))
            av = New Abacus.Abaco
            av.DaiAbaco(g, colore, dia, ys, ypar + 110)
            ' linea di chiusura
            g.DrawLine(Pens.Green, ys, ypar + 120, larg, ypar + 120)
        Next

        g.Dispose()
    End Sub

    ''' <summary>
    ''' Screen version of sheet 4; the abacus is placed 80 pixels left of the printable width, while
    ''' the printed sheet uses the full width.
    ''' </summary>
    Private Sub V_item_4()
        Dim format As New StringFormat(StringFormatFlags.LineLimit)
        Dim g As System.Drawing.Graphics = Me.RTB.CreateGraphics
        g.Clear(System.Drawing.Color.White)
        Randomize()
        Dim xs, ys As Integer
        Dim i, j, yz, qq As Integer
        Dim layout As New RectangleF
        Dim altz, maxrang As Integer
        Dim f1 As Bitmap
        Dim f As New Bitmap("files/images/varie/0.png")
        Dim larg, aaltrg, nummax, zz1 As Integer
        Dim ypar As Integer
        Dim av As Abacus.Abaco
        Dim ImmagineList(25) As Boolean
        Dim stringa As String

        ' Ottengo le impostazioni della pagina per il documento
        With Me.pgraf.DefaultPageSettings
            ' Ottengo l'altezza della pagina
            altz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            ' Ottengo la larghezza della pagina
            larg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            ' Definisco il punto in cui iniziare 
            ' e scrivere il testo
            ys = 10
            xs = 10
        End With

        ' Definisco l'area della pagina dove scrivere il testo
        layout = New RectangleF(ys, xs, larg, altz)
        aaltrg = altz \ 7
        yz = larg \ 10
        maxrang = 7

        stringa = "COLORA  NELL'ABACO UN PALLINO PER CIASCUN ELEMENTO  "
        'Viene inizializzata a false per ogni valore possibile
        For i = 0 To 25
            ImmagineList(i) = False
        Next i

        g.DrawString(Intestazione, MyFont, Brushes.Red, ys, xs)

        g.DrawString(stringa, MyFont, Brushes.Blue, ys, xs + 35)

        For j = 1 To 6
            ypar = j * aaltrg + 70
            ' Sceglie un numero di elementi quanti ne vuole presentare
            Do
                nummax = CInt(Rnd() * 9)
            Loop While nummax = maxrang
            maxrang = nummax
            For zz1 = 1 To nummax
                qq = CInt(Rnd() * 14)
                f1 = New Bitmap("files/images/varie/" & qq & ".png")
                g.DrawImage(f1, zz1 * yz, ypar)
            Next   ' zz1
            Do
                nummax = CInt(Rnd() * 10)
            Loop While nummax = maxrang
            maxrang = nummax

            av = New Abacus.Abaco
            av.DaiAbaco(g, Color.White, 9, larg - 80, ypar + 110)
            ' linea di chiusura
            g.DrawLine(Pens.Green, ys, ypar + 120, larg, ypar + 120)
        Next


        g.Dispose()
    End Sub
    ''' <summary>
    ''' Screen version of sheet 5. Group sizes here run 0..5, and the loop redraws only when both
    ''' are 0.
    ''' </summary>
    Private Sub V_item_5()
        Dim ys, xlarg, yaltz As Integer
        Dim j, v1, z0, fileselez, y2 As Integer
        Dim layout As New RectangleF
        Dim LC(10), numdig, yjc, altz, larg, maxrang, rand1, rand2 As Integer
        Dim f As Bitmap
        Dim stringa As String
        Dim cadir As DirectoryInfo
        Dim pfotos() As Bitmap
        Dim rotaz As Object
        Dim g As System.Drawing.Graphics = Me.RTB.CreateGraphics
        g.Clear(System.Drawing.Color.White)
        Randomize()
        ' Ottengo le impostazioni della pagina per il documento
        With Me.pgraf.DefaultPageSettings
            ' Ottengo l'altezza della pagina
            altz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            ' Ottengo la larghezza della pagina
            larg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            ' Definisco il punto in cui iniziare 
            ' e scrivere il testo
            ys = 10
            yjc = 10
        End With
        ' Definisco l'area della pagina dove scrivere il testo
        layout = New RectangleF(ys, yjc, larg, altz)

        f = New Bitmap("files/images/cani/" & "0.png")
        yaltz = altz \ 7
        xlarg = larg \ 10
        stringa = "INSERISCI IL SEGNO magggiore(>) O minore(<) O uguale(=) TRA I DUE QUADRATI"
        Dim format As New StringFormat(StringFormatFlags.LineLimit)

        maxrang = 7
        Dim z1 As Integer


        g.DrawString(Intestazione, MyFont, Brushes.Red, ys, yjc)
        ' Stampo stringa fissa delle istruzioni
        g.DrawString(stringa, MyFont, Brushes.Blue, ys, yjc + 35)
        ' Azzera array della eventuale selezione precedente delle cadelle di partenza
        ReDim LC(10)
        For z1 = 0 To numdig
            LC(z1) = 0
        Next
        For j = 1 To 6
            ' Inizio scheda
            yjc = j * yaltz + 70
            Do
                rand1 = CInt(Rnd() * 5)
                rand2 = CInt(Rnd() * 5)
            Loop While Not (Not (rand1 = 0) Or Not (rand2 = 0))
            ' Assegno i due numeri a caso come numero elementi
            Do
                fileselez = CInt(Rnd() * (NomeArg1.Length - 1))
            Loop While LC(fileselez) <> 0
            LC(fileselez) = 1
            If j > 1 Then  ' Risalgo alla directory iniziale 
                ChDir("..\..\..")
            End If
            ChDir(".\files\images\" & NomeArg1(fileselez))
            ' carico info directory ( sono nella cartella contenuta in ( fileselez )
            cadir = New DirectoryInfo(CurDir)
            ' ottiene il numero dei file contenuti in essa
            numdig = cadir.GetFiles().Length
            ReDim pfotos(1)
            ' An empty group still needs a sample for its square, so that folder's 0.png is loaded
            ' instead.
            If rand1 = 0 Then
                f = New Bitmap("0.png")
            End If
            For v1 = 1 To rand1
                y2 = CInt(Rnd() * (numdig - 1))  ' Sceglie immagine dalla cartella corrente
                f = New Bitmap(y2 & ".png")
                z0 = CInt(Rnd() * 1)
                If z0 = 0 Then
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipX

                Else
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipNone

                End If
                f.RotateFlip(rotaz)
                g.DrawImage(f, v1 * xlarg + 10, yjc)
            Next   ' v1
            pfotos(1) = f
            ChDir("..\..\..")   ' Risalgo di tre directory
            ChDir(".\files\images\" & NomeArg2(fileselez))
            ' carico info directory ( sono nella cartella contenuta in ( fileselez )
            cadir = New DirectoryInfo(CurDir)
            ' ottiene il numero dei file contenuti in essa
            numdig = cadir.GetFiles().Length
            If rand2 = 0 Then
                f = New Bitmap("0.png")
            End If
            For v1 = 1 To rand2
                y2 = CInt(Rnd() * (numdig - 1))  ' Sceglie immagine dalla cartella corrente
                f = New Bitmap(y2 & ".png")
                z0 = CInt(Rnd() * 1)
                If z0 = 0 Then
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipX

                Else
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipNone

                End If
                f.RotateFlip(rotaz)
                g.DrawImage(f, v1 * xlarg, yjc + 70)
            Next   ' v1
            pfotos(0) = f
            Dim imm As Integer
            Do
                z1 = CInt(Rnd() * 10)
            Loop While z1 = maxrang
            maxrang = z1
            For imm = 0 To 1
                g.DrawRectangle(Pens.Red, New Rectangle((larg - (imm * 90 + 30)), yjc, 60, 60))
                g.DrawImage(pfotos(imm), New Rectangle((larg - (imm * 90 + 27)), yjc + 3, 50, 50))

            Next

            ' linea di chiusura
            g.DrawLine(Pens.Green, ys, yjc + 120, larg, yjc + 120)

        Next
        ' Back to the program root after the last row.
        ChDir("..\..\..")

        g.Dispose()
    End Sub
    ''' <summary>
    ''' Screen version of sheet 6, starting at the page margins like the printed one.
    ''' </summary>
    Private Sub V_item_6()
        Dim g As System.Drawing.Graphics = Me.RTB.CreateGraphics
        g.Clear(System.Drawing.Color.White)
        Randomize()
        Dim ys, xlarg, yaltz As Integer
        Dim j, v1, z0, fileselez, y2 As Integer
        Dim layout As New RectangleF
        Dim LC(10), numdig, yjc, altz, larg, maxrang, rand1, rand2 As Integer
        Dim f As Bitmap
        Dim stringa As String
        Dim cadir As DirectoryInfo
        Dim av As Abacus.Abaco
        Dim rotaz As Object
        ' Ottengo le impostazioni della pagina per il documento
        With Me.pgraf.DefaultPageSettings
            ' Ottengo l'altezza della pagina
            altz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            ' Ottengo la larghezza della pagina
            larg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            ' Definisco il punto in cui iniziare 
            ' e scrivere il testo
            ys = .Margins.Left
            yjc = .Margins.Top
        End With
        ' Definisco l'area della pagina dove scrivere il testo
        layout = New RectangleF(ys, yjc, larg, altz)

        f = New Bitmap("files/images/cani/" & "0.png")
        yaltz = altz \ 7
        xlarg = larg \ 10
        stringa = "Quanti di più? Colora un pallino per ciascun elemento in più."
        Dim format As New StringFormat(StringFormatFlags.LineLimit)

        maxrang = 7
        Dim z1 As Integer


        g.DrawString(Intestazione, MyFont, Brushes.Red, ys, yjc)
        ' Stampo stringa fissa delle istruzioni
        g.DrawString(stringa, MyFont, Brushes.Blue, ys, yjc + 35)
        ' Azzera array della eventuale selezione precedente delle cadelle di partenza
        ReDim LC(10)
        For z1 = 0 To numdig
            LC(z1) = 0
        Next
        For j = 1 To 6
            ' Inizio scheda
            yjc = j * yaltz + 70
            Do
                rand1 = CInt(Rnd() * 8) + 1
                rand2 = CInt(Rnd() * 8) + 1
            Loop While Not ((rand1 > 1) Or (rand2 > 1))
            ' Assegno i due numeri a caso come numero elementi
            Do
                fileselez = CInt(Rnd() * (NomeArg1.Length - 1))
            Loop While LC(fileselez) <> 0
            LC(fileselez) = 1
            If j > 1 Then  ' Risalgo alla directory iniziale 
                ChDir("..\..\..")
            End If
            ChDir(".\files\images\" & NomeArg1(fileselez))
            ' carico info directory ( sono nella cartella contenuta in ( fileselez )
            cadir = New DirectoryInfo(CurDir)
            ' ottiene il numero dei file contenuti in essa
            numdig = cadir.GetFiles().Length
            For v1 = 1 To rand1
                y2 = CInt(Rnd() * (numdig - 1))  ' Sceglie immagine dalla cartella corrente
                f = New Bitmap(y2 & ".png")
                z0 = CInt(Rnd() * 1)
                If z0 = 0 Then
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipX

                Else
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipNone

                End If
                f.RotateFlip(rotaz)
                g.DrawImage(f, v1 * xlarg + 10, yjc)
            Next   ' v1
            ChDir("..\..\..")   ' Risalgo di tre directory
            ChDir(".\files\images\" & NomeArg2(fileselez))
            ' carico info directory ( sono nella cartella contenuta in ( fileselez )
            cadir = New DirectoryInfo(CurDir)
            ' ottiene il numero dei file contenuti in essa
            numdig = cadir.GetFiles().Length
            For v1 = 1 To rand2
                y2 = CInt(Rnd() * (numdig - 1))  ' Sceglie immagine dalla cartella corrente
                f = New Bitmap(y2 & ".png")
                z0 = CInt(Rnd() * 1)
                If z0 = 0 Then
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipX

                Else
                    rotaz = System.Drawing.RotateFlipType.RotateNoneFlipNone

                End If
                f.RotateFlip(rotaz)
                g.DrawImage(f, v1 * xlarg, yjc + 70)
            Next   ' v1

            ' Abaco
            Do
                z1 = CInt(Rnd() * 10)
            Loop While z1 = maxrang
            maxrang = z1
            av = New Abacus.Abaco
            av.DaiAbaco(g, Color.White, 9, larg, yjc + 110)
            ' linea di chiusura
            g.DrawLine(Pens.Green, ys, yjc + 120, larg, yjc + 120)

        Next
        ChDir("..\..\..")
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Opens `DataForm2` modally, owned by this form's own owner.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim x As DataForm2
        x = New DataForm2()
        x.ShowDialog(Me.Owner)
    End Sub
    Private Sub lblNavLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNavLocation.Click

    End Sub
    ''' <summary>
    ''' Loads OpeAlunni on demand. A failure is shown, the position label refreshes either way, and
    ''' the button's image is removed afterwards.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Me.LoadDataSet()
        Catch LoadException As System.Exception
            MessageBox.Show(LoadException.Message)
        End Try
        objopeSet_PositionChanged()
        Button4.Image = Nothing
    End Sub
    Private Sub DataForm1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' RTB takes the form width right of GroupBox2, less a 22-pixel margin.
        RTB.Width = Me.Width - (GroupBox2.Width + GroupBox2.Left + 22)
        Dim Nomefile As String = "files/istituzione"
        ' The school name is read from files/istituzione, relative to the working directory, only
        ' when that file exists.
        Dim fileunico As Boolean = File.Exists(Nomefile)
        Dim contents As String
        If fileunico = True Then
            ' File number 1 is also used by `EditIstituzione_Leave`. `LOF` gives the file length,
            ' so `InputString` reads the whole file.
            FileOpen(1, Nomefile, OpenMode.Input)
            contents = InputString(1, CInt(LOF(1)))
            EditIstituzione.Text = contents
            FileClose(1)
            aperto = True
        End If
        aperto = True
    End Sub

    ''' <summary>
    ''' Builds the page header: the surname and name or a blank name line, today's date as
    ''' day/month/year without leading zeros, and the school name between double asterisks. It also
    ''' stores the header in `Intesta(NumSchede)` for the answer printout.
    ''' </summary>
    Public Function Intestazione() As String
        Dim testo As String
        ' Only the surname decides: a blank surname selects the blank name line even if a first
        ' name is typed.
        If editCognome.Text <> "" Then
            testo = editCognome.Text & " " & editNome.Text & "        " & Format(Now, "d/M/yyyy") & "    **" & EditIstituzione.Text & "**"
            Intesta(NumSchede) = editCognome.Text & " " & editNome.Text & "        " & Format(Now, "d/M/yyyy") & "    **" & EditIstituzione.Text & "**"
        Else
            testo = "Nome:_________________________       " & Format(Now, "d/M/yyyy") & "    **" & EditIstituzione.Text & "**"
            Intesta(NumSchede) = "Nome:_________________________       " & Format(Now, "d/M/yyyy") & "    **" & EditIstituzione.Text & "**"
        End If
        Return testo
    End Function

    Private Sub EditIstituzione_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditIstituzione.Leave
        Dim Nomefile As String = "files/istituzione"
        Dim testo As String = EditIstituzione.Text.Trim()
        testo = String.Intern(testo)
        ' Overwrites files\istituzione with the trimmed school name every time the box loses
        ' focus, making the files folder first if it is missing.
        Directory.CreateDirectory("files")
        FileOpen(1, Nomefile, OpenMode.Output)
        ' `Print` writes the text without a line break, so the next load reads back exactly the
        ' trimmed name.
        Print(1, testo)
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Shared by all six radio buttons. `livello` is the leading number of the sender's text read
    ''' by `Val`, for example "3 ..." gives 3 and text without leading digits gives 0. `Checked` is
    ''' not tested, so the handler also runs for the button being unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, RadioButton5.CheckedChanged, RadioButton6.CheckedChanged
        Dim testo As String = sender.text
        livello = CInt(Val(testo))
    End Sub

    ''' <summary>
    ''' Prints the collected answers across as many pages as needed. It joins the header and the
    ''' `undo` text of each flagged sheet, draws from the saved offset, and advances by what
    ''' `MeasureString` says fits.
    ''' </summary>
    Private Sub pris_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pris.PrintPage
        ' Static, so the character offset survives between PrintPage calls of one job; it is reset
        ' to 0 after the last page so the next job restarts from the beginning.
        Static posizione As Integer
        Dim format As StringFormat
        Dim k, caratteri, linee, righe, altz, larg, sx, st, temp As Integer
        Dim layout As RectangleF
        Dim testo As String = ""
        Dim dimensione As SizeF
        ' The whole text is rebuilt on every page from `undo` and `Intesta`, so they must not
        ' change while a job is printing, or the offsets would shift.
        For k = 1 To NumSchede
            If stampato(k) Then
                If k > 1 Then
                    testo = testo & vbCrLf & vbCrLf & Intesta(k) & vbCrLf
                Else
                    testo = testo & Intesta(k) & vbCrLf
                End If
                testo = testo & undo(k)
            End If
        Next
        ' Ottengo le impostazioni della pagina per il documento
        With pris.DefaultPageSettings
            altz = .PaperSize.Height _
                - .Margins.Top _
                - .Margins.Bottom
            larg = .PaperSize.Width _
                - .Margins.Left _
                - .Margins.Right
            sx = .Margins.Left
            st = .Margins.Top
        End With
        ' In landscape the printable height and width swap, so the text area follows the page
        ' orientation.
        If pris.DefaultPageSettings.Landscape Then
            temp = altz
            altz = larg
            larg = temp
        End If
        linee = CInt(altz / MyFont.Height)
        layout = New RectangleF(sx, st, larg, altz)
        format = New StringFormat(StringFormatFlags.LineLimit)
        dimensione = New SizeF(larg, altz)
        ' `MeasureString` with the page size and the `LineLimit` format reports how many
        ' characters fit. `DrawString` then lays out the same text with the same format and
        ' rectangle, keeping the two in step; `Mid` is 1-based, hence `posizione + 1`.
        e.Graphics.MeasureString(Mid(testo, posizione + 1), MyFont, dimensione, format, caratteri, righe)
        e.Graphics.DrawString(Mid(testo, posizione + 1), MyFont, Brushes.Black, layout, format)
        posizione = posizione + caratteri
        ' For example, 5000 characters with 1800 fitting per page leave offsets 1800 and 3600, and
        ' the third page reaches 5000 and ends the job.
        If posizione < testo.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            posizione = 0
        End If
    End Sub

    ''' <summary>
    ''' `End` stops the program at once without closing the form through the normal events.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        End
    End Sub

    ''' <summary>
    ''' Opens `Form2` modally, owned by this form's owner.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim x As New Form2()
        x.ShowDialog(Me.Owner)
    End Sub
End Class
