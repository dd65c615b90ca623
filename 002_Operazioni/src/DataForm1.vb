' Generates randomized abacus and grouping worksheets in several number bases, and edits the
' OpeAlunni table of objopeSet through a binding context. A toolbar click picks the exercise from
' the checked radio button. V_item_1 to V_item_10 draw it straight onto the RTB control, while
' Item_1 to Item_10 draw the same kind of sheet whenever their PrintDocument is previewed or
' printed. All sheets share pgraf's page size, MyFont, ColorEng, the Intestazione header and the
' image count range set at Load. Rows come from the database through LoadDataSet and FillDataSet,
' and go back through UpdateDataSet and UpdateDataSource.
Option Explicit On

Imports System.Resources
Imports System.Drawing.Printing
Imports System.IO
Imports System.Drawing.Drawing2D
Imports Operazioni.Matrix

Imports Operazioni.Abacus
Imports Microsoft.VisualBasic.ControlChars

''' <summary>
''' Every drawing routine opens images by paths relative to the current directory, such as
''' files/images/varie/3.png, so it depends on the Load handler leaving that directory where it
''' found it.
''' </summary>
Public Class DataForm1
	Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "

	Public Sub New()
		MyBase.New()

		'Chiamata richiesta da Progettazione Windows Form.
		InitializeComponent()

	End Sub

#End Region

	''' <summary>
	''' Drops uncommitted edits on the current OpeAlunni row held by the currency manager; a row
	''' just made by AddNew is removed by this, so the count can change and the label is refreshed.
	''' </summary>
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.BindingContext(objopeSet, "OpeAlunni").CancelCurrentEdit()
		Me.objopeSet_PositionChanged()
	End Sub
	''' <summary>
	''' The Count check keeps RemoveAt from running on an empty list; after removal the manager
	''' moves to a neighbouring row, and the label is rebuilt to match.
	''' </summary>
	Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Me.BindingContext(objopeSet, "OpeAlunni").Count > 0 Then
			Me.BindingContext(objopeSet, "OpeAlunni").RemoveAt(Me.BindingContext(objopeSet, "OpeAlunni").Position)
			Me.objopeSet_PositionChanged()
		End If
	End Sub
	''' <summary>
	''' EndCurrentEdit commits the row being typed into before AddNew moves the position to a new
	''' blank row, so its values are not lost; a validation or constraint error from either call is
	''' shown as a message instead of leaving the handler.
	''' </summary>
	Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Me.BindingContext(objopeSet, "OpeAlunni").EndCurrentEdit()
			Me.BindingContext(objopeSet, "OpeAlunni").AddNew()
		Catch ex As System.Exception
			System.Windows.Forms.MessageBox.Show(ex.Message)
		End Try
		Me.objopeSet_PositionChanged()
	End Sub
	''' <summary>
	''' Saves through UpdateDataSet and reports any database error as a message; the label is
	''' refreshed afterwards whether or not the save succeeded.
	''' </summary>
	Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Me.UpdateDataSet()
		Catch ex As System.Exception
			System.Windows.Forms.MessageBox.Show(ex.Message)
		End Try
		Me.objopeSet_PositionChanged()
	End Sub
	Private Sub btnNavFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavFirst.Click
		' The currency manager clamps positions into the list, so on an empty list this does not
		' throw.
		Me.BindingContext(objopeSet, "OpeAlunni").Position = 0
		Me.objopeSet_PositionChanged()
	End Sub
	Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
		' The position comes from the table's row count minus one; the manager clamps any value
		' beyond its last row back onto that row, so with 5 rows this lands on position 4.
		Me.BindingContext(objopeSet, "OpeAlunni").Position = Me.objopeSet.Tables("OpeAlunni").Rows.Count - 1
		Me.objopeSet_PositionChanged()
	End Sub
	Private Sub btnNavPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavPrev.Click
		' At the first row the new position -1 is clamped back to 0, so the label stays at the
		' first row and nothing is thrown.
		Me.BindingContext(objopeSet, "OpeAlunni").Position = (Me.BindingContext(objopeSet, "OpeAlunni").Position - 1)
		Me.objopeSet_PositionChanged()
	End Sub
	Private Sub btnNavNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavNext.Click
		' At the last row the position past the end is clamped back onto the last row.
		Me.BindingContext(objopeSet, "OpeAlunni").Position = (Me.BindingContext(objopeSet, "OpeAlunni").Position + 1)
		Me.objopeSet_PositionChanged()
	End Sub
	Private Sub objopeSet_PositionChanged()
		' Position is zero-based, hence the +1: position 2 in a list of 5 rows shows "3 di  5".
		' With no rows the manager reports -1, which gives "0 di  0".
		Me.lblNavLocation.Text = (Me.BindingContext(objopeSet, "OpeAlunni").Position + 1).ToString() & " di  " & Me.BindingContext(objopeSet, "OpeAlunni").Count.ToString()
	End Sub
	Private Sub btnCancelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Reverts every table of objopeSet to the values held at the last AcceptChanges, dropping
		' rows added since then and restoring deleted ones; the position label is not refreshed
		' here.
		Me.objopeSet.RejectChanges()
	End Sub

	' Chiamare questo metodo per salvare il DataSet.
	Public Sub UpdateDataSet()
		' This new instance is replaced by the result of GetChanges two lines below.
		Dim ChangedRecords As New opeSet
		' Commits an edit still open in a bound control; without it the value just typed into the
		' current row is not yet in the table and GetChanges would not include it.
		Me.BindingContext(objopeSet, "OpeAlunni").EndCurrentEdit()

		' GetChanges returns only rows added, modified or deleted since the last AcceptChanges, as
		' a copy, or Nothing when there are none.
		ChangedRecords = CType(Me.objopeSet.GetChanges, opeSet)

		' With nothing changed no connection is opened and objopeSet is left as it is.
		If Not ChangedRecords Is Nothing Then
			Try
				' Sends the changed rows to the database; if this throws, the Merge and
				' AcceptChanges below are skipped and the changes stay pending in objopeSet, ready
				' for another save.
				Me.UpdateDataSource(ChangedRecords)
				' unisce eventuali aggiornamenti nel nuovo set di record
				Me.objopeSet.Merge(ChangedRecords)
				' AcceptChanges runs only after a successful update and merge; it clears the
				' Added, Modified and Deleted marks so the same rows are not sent again on the
				' next save.
				Me.objopeSet.AcceptChanges()
			Catch ex As System.Exception
				' The exception goes on to the caller; btnUpdate_Click turns it into a message
				' box.
				Throw ex
			End Try
		End If
	End Sub
	' Chiamare questo metodo per caricare il DataSet.
	Public Sub LoadDataSet()
		' Rows are loaded into a fresh set first, so a failing fill leaves objopeSet and
		' everything bound to it untouched.
		Dim objNewopeSet As New opeSet
		Try
			' FillDataSet opens and closes the connection itself.
			Me.FillDataSet(objNewopeSet)
		Catch ex As System.Exception
			Throw ex
		End Try
		Try
			' Clearing and merging keeps the same objopeSet instance, so the bindings made against
			' it still point at the rows now loaded.
			Me.objopeSet.Clear()
			Me.objopeSet.Merge(objNewopeSet)
		Catch ex As System.Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' The connection is opened explicitly and closed in Finally, so it ends up closed whether
	''' Update succeeds or throws. For Nothing the open is skipped, but Close still runs, and
	''' closing a connection that is already closed does no harm.
	''' </summary>
	Public Sub UpdateDataSource(ByVal ChangedRows As opeSet)
		Try
			If Not ChangedRows Is Nothing Then
				Me.OleDbConnection1.Open()
				' Update runs the adapter's insert, update or delete command for each row
				' according to its row state, in the changed copy passed in rather than in
				' objopeSet.
				Me.OleDbDataAdapter1.Update(ChangedRows)
			End If
		Catch ex As System.Exception
			Throw ex
		Finally
			Me.OleDbConnection1.Close()
		End Try
	End Sub

	''' <summary>
	''' Fills the typed set passed in from the database; LoadDataSet always passes a new, empty one.
	''' </summary>
	Public Sub FillDataSet(ByVal dataSet As opeSet)
		' La proprietà Enforceconstraints viene disabilitata in Load per la compilazione
		' dei vincoli di colonne diverse che potrebbero non essere compilati nell'ordine
		' giusto.

		dataSet.EnforceConstraints = False

		Try
			Me.OleDbConnection1.Open()
			' Fill adds the rows returned by the adapter's select command into the matching table
			' of dataSet, with constraint checks held off until the Finally below.
			Me.OleDbDataAdapter1.Fill(dataSet)
		Catch ex As System.Exception
			Throw ex
		Finally
			' Switching constraints back on checks every loaded row and throws ConstraintException
			' on a broken key, once the connection is closed. This runs in Finally, so it also runs
			' after a failed fill.
			Me.OleDbConnection1.Close()
			dataSet.EnforceConstraints = True
		End Try
	End Sub

	'STAMPA ITEM 1
	Private Sub Item_1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Item_1.PrintPage

		' Randomize seeds Rnd from the system timer, so each preview or print of Item_1 makes a
		' different page: six rows, each with the instruction, one numbered picture and a base-5
		' abacus with a random colour and its own digit pair.
		Randomize()
		Dim salto, numero, i, j, casotto, somma, sommatoria, j1, j2, w As Integer, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		' Printable area in hundredths of an inch, paper size less margins; Letter paper at 850 by
		' 1100 with the default 100 margins gives wpag 650 and hpag 900.
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim biglia As New Bitmap("files/images/varie/0.png")

		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		' hbase splits the printable height into six bands; with hpag 900 it is 150, so j2 =
		' w*hbase+20 puts the rows at 170, 320, 470, 620, 770 and 920.
		hbase = hpag \ 6 : casotto = wpag \ 10
		base = 5 'dice che il numero sarà rappresentato in base base
		livelli = 7 'dice quante biglie vuoi disegnare
		Dim consegna As String = "Disegna un insieme di                " & _
		"calcolando il valore dell'abaco."
		e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		' temp records the picture numbers already used on this page, indices 0 to 20, and is
		' handed to Rmnd together with range.
		Dim temp(20) As Boolean
		For i = 0 To 20
			temp(i) = False
		Next
		' somme has one slot per base-5 digit pair at index r*base+c; base^2 evaluates to the
		' Double 25, so the upper bound is 24 and every index r*5+c with r and c from 0 to 4 fits.
		Dim somme(base ^ 2 - 1) As Integer
		For j = 0 To base ^ 2 - 1
			somme(j) = 0
		Next

		For w = 1 To 6
			j2 = w * hbase + 20
			Do
				' Rmnd is given 1, range and temp; the number j1 it returns names the picture file
				' loaded below.
				j1 = Rmnd(1, range, temp)
			Loop Until temp(j1)
			temp(j1) = True
			' The Bitmap constructor throws if that numbered file does not exist, and the
			' exception leaves PrintPage.
			Dim immge As New Bitmap("files/images/varie/" & j1 & ".png")
			e.Graphics.DrawString(consegna, MyFont, Brushes.Blue, x, j2 - 20)
			e.Graphics.DrawImage(immge, 270, j2 - 30)
			' CInt(Rnd()*9) rounds a value in [0,9) to 0 through 9, matching the ten ColorEng
			' entries; 0 comes only below 0.5 and 9 only from 8.5 up, so the two ends turn up half
			' as often as the rest.
			Dim num As Integer = CInt(Rnd() * 9)
			Dim regular_color As Color = Color.FromName(ColorEng(num))
			Dim r As Integer
			Dim c As Integer
			' r and c each come out 0 to 4. The loop accepts only a pair whose index r*5+c is
			' unused and lies from 6 to 14; r=1, c=3 gives 8, which is accepted once, after which
			' somme(8)=1 rejects it. Nine indices qualify, more than the six rows need.
			Do
				r = CInt(Rnd() * (base - 1))
				c = CInt(Rnd() * (base - 1))
			Loop Until (((somme(r * base + c) = 0) And ((r * base + c) > 5) And (r * base + c) < 15))
			somme(r * base + c) = 1
			Dim abaco As New Abaco
			' DaiAbaco receives the page graphics, the colour, the digits r and c, the base, and a
			' point 40 in from the right edge and 50 below j2.
			abaco.DaiAbaco(e.Graphics, regular_color, r, c, base, wpag - 40, j2 + 50)
			' The green rule at j2+120 closes this row before the next band.
			e.Graphics.DrawLine(Pens.Green, x, j2 + 120, wpag, j2 + 120)
		Next
	End Sub

	'STAMPA ITEM 2
	Private Sub Item_2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Item_2.PrintPage

		' Item_2 prints six rows, each holding two groups of random pictures, one above the other,
		' beside a base-5 abacus with fixed digits.
		Randomize()
		Dim salto, numero, i, j, casotto, somma, sommatoria, num1, num2, j2, w As Integer, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim right As Integer = ps1.Margins.Right
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim biglia As New Bitmap("files/images/varie/0.png")
		' Seven bands instead of six, because the instruction is drawn once under the header
		' rather than once per row.
		hbase = hpag \ 7 : casotto = wpag \ 10
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		base = 5 'dice che il numero sarà rappresentato in base base
		livelli = 7 'dice quante biglie vuoi disegnare
		' CrLf splits the instruction over two printed lines.
		Dim consegna As String = "Raggruppa per 5 e rappresenta con l'abaco quante mani hai ottenuto" & CrLf & "... e quante dita avanzano."
		e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		e.Graphics.DrawString(consegna, MyFont, Brushes.Blue, x, y + 35)
		' temp records totals num1+num2 already used on this page; each part is 0 to 8, so the
		' total is 0 to 16, matching the seventeen slots.
		Dim temp(16) As Integer
		For i = 0 To 16
			temp(i) = 0
		Next
		For w = 1 To 6
			Dim foto1, foto2, index_immagine, rot As Integer
			Dim image_foto_1, image_foto_2 As Bitmap
			Dim r As Integer
			Dim c As Integer
			j2 = w * hbase + 50
			' Draws again until the total is new on this page: 3 and 5 give 8, and a later pair
			' such as 4 and 4 is then redrawn. Seventeen totals exist for six rows.
			Do
				num1 = CInt(Rnd() * 8)
				num2 = CInt(Rnd() * 8)
			Loop Until temp(num1 + num2) = 0
			temp(num1 + num2) = 1
			' The first group has num1 pictures on the upper line, one every casotto units plus
			' 10; a num1 of 0 draws none.
			For j = 1 To num1
				' CInt(Rnd()*(range-1)) gives 0 up to range-1, one index for each file counted in
				' the varie folder at Load.
				foto1 = CInt(Rnd() * (range - 1))
				image_foto_1 = New Bitmap("files/images/varie/" & foto1 & ".png")
				' CInt(Rnd()*1) is 0 below 0.5 and 1 above, so about half the pictures are
				' mirrored left to right.
				rot = CInt(Rnd() * 1)
				Dim rotation As RotateFlipType
				If rot = 0 Then rotation = RotateFlipType.RotateNoneFlipX Else rotation = RotateFlipType.RotateNoneFlipNone
				image_foto_1.RotateFlip(rotation)
				e.Graphics.DrawImage(image_foto_1, j * casotto + 10, j2 + 40)
			Next
			' The second group, num2 pictures, sits 60 units lower and starts 10 units further
			' left than the first.
			For j = 1 To num2
				foto2 = CInt(Rnd() * (range - 1))
				image_foto_2 = New Bitmap("files/images/varie/" & foto2 & ".png")
				rot = CInt(Rnd() * 1)
				Dim rotation As RotateFlipType
				If rot = 0 Then rotation = RotateFlipType.RotateNoneFlipX Else rotation = RotateFlipType.RotateNoneFlipNone
				image_foto_2.RotateFlip(rotation)
				e.Graphics.DrawImage(image_foto_2, j * casotto, j2 + 100)
			Next
			Dim abaco As New Abaco
			' The abacus gets the fixed digits 4 and 4 in white, not values taken from num1 or
			' num2.
			abaco.DaiAbaco(e.Graphics, Color.White, 4, 4, base, wpag - 40, j2 + 90)
			e.Graphics.DrawLine(Pens.Green, x, j2 + 160, wpag, j2 + 160)
		Next
	End Sub

	' STAMPA ITEM 3
	Private Sub Item_3_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Item_3.PrintPage

		' Item_3 prints the same layout as Item_1, but in base 3, with the base written into the
		' instruction and any non-zero digit pair allowed.
		Randomize()
		Dim salto, numero, i, j, casotto, somma, sommatoria, j1, j2, k, w As Integer, n1, n2, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim rot As Integer
		Dim rotation As RotateFlipType
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim cane As New Bitmap("files/images/cani/0.png")
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		hbase = hpag \ 6 : casotto = wpag \ 10
		base = 3 : livelli = 7
		' Nine slots, indices 0 to 8, one for each base-3 digit pair.
		Dim somme(base ^ 2 - 1) As Integer
		For k = 0 To base ^ 2 - 1
			somme(k) = 0
		Next
		' The base is concatenated into the instruction, so changing base above changes the
		' printed text too.
		Dim consegna As String = "Disegna un insieme di                " & _
		"calcolando il valore dell'abaco in base " & base & "."
		e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		Dim temp(20) As Boolean
		For i = 0 To 20
			temp(i) = False
		Next

		For w = 1 To 6
			j2 = w * hbase + 20
			Do
				j1 = Rmnd(1, range, temp)
			Loop Until temp(j1)
			temp(j1) = True
			Dim immge As New Bitmap("files/images/varie/" & j1 & ".png")
			e.Graphics.DrawString(consegna, MyFont, Brushes.Blue, x, j2 - 20)
			e.Graphics.DrawImage(immge, 270, j2 - 30)
			Dim num As Integer = CInt(Rnd() * 9)
			Dim regular_color As Color = Color.FromName(ColorEng(num))
			Dim r As Integer
			Dim c As Integer
			' r and c come out 0 to 2; the loop takes any unused pair except index 0. r=2, c=1
			' gives 7, for example, and eight pairs are possible for six rows.
			Do
				r = CInt(Rnd() * (base - 1))
				c = CInt(Rnd() * (base - 1))
			Loop Until (((somme(r * base + c) = 0) And ((r * base + c) > 0)))
			somme(r * base + c) = 1

			Dim abaco As New Abaco
			' Same placement as Item_1: 40 in from the right edge, 50 below j2.
			abaco.DaiAbaco(e.Graphics, regular_color, r, c, base, wpag - 40, j2 + 50)
			e.Graphics.DrawLine(Pens.Green, x, j2 + 120, wpag, j2 + 120)
		Next
	End Sub

	' STAMPA ITEM 4
	Private Sub Item_4_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Item_4.PrintPage

		' Item_4 prints six rows, each with one group of pictures placed at random heights, and a
		' base-3 abacus with fixed digits.
		Randomize()
		Dim salto, numero, i, j, casotto, somma, sommatoria, num1, j2, w As Integer, n1, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim right As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim biglia As New Bitmap("files/images/varie/0.png")
		hbase = hpag \ 7 : casotto = wpag \ 10
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		livelli = 7
		' temp records counts already used; CInt(Rnd()*8) gives 0 to 8, one slot each.
		Dim temp(8) As Integer
		For i = 0 To 8
			temp(i) = 0
		Next
		base = 3 'dice che il numero sarà rappresentato in base b
		Dim consegna As String = "Raggruppa per 3 e rappresenta con l'abaco quanti gruppi hai ottenuto" & CrLf & "... e quanti elementi avanzano."
		e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		e.Graphics.DrawString(consegna, MyFont, Brushes.Blue, x, y + 35)
		For w = 1 To 6
			j2 = w * hbase + 50
			' Nine counts are available, so six different ones can be drawn; a count of 0 gives a
			' row with no pictures.
			Do
				num1 = CInt(Rnd() * 8)
			Loop Until temp(num1) = 0
			temp(num1) = 1
			For j = 1 To num1
				Dim foto1 As Integer = CInt(Rnd() * (range - 1))
				Dim image_foto As New Bitmap("files/images/varie/" & foto1 & ".png")
				Dim rot As Integer = CInt(Rnd() * 1)
				Dim rotation As RotateFlipType
				If rot = 0 Then rotation = RotateFlipType.RotateNoneFlipX Else rotation = RotateFlipType.RotateNoneFlipNone
				image_foto.RotateFlip(rotation)
				' right moves each picture 40 to 100 units below j2, because CInt(Rnd()*60) is 0
				' to 60.
				right = CInt(Rnd() * 60) + 40
				e.Graphics.DrawImage(image_foto, j * casotto + 10, j2 + right)
			Next
			Dim abaco As New Abaco
			' base-1 twice passes the digits 2 and 2 in white.
			abaco.DaiAbaco(e.Graphics, Color.White, base - 1, base - 1, base, wpag - 40, j2 + 90)
			e.Graphics.DrawLine(Pens.Green, x, j2 + 160, wpag, j2 + 160)
		Next
	End Sub

	' STAMPA ITEM 5
	Private Sub Item_5_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Item_5.PrintPage

		' Item_5 prints six base-6 abacus rows with random colours; each row gets an instruction
		' but no picture is drawn.
		Randomize()
		Dim salto, numero, i, j, casotto, somma, sommatoria, j1, j2, k, w As Integer, n1, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim rot As Integer
		Dim rotation As RotateFlipType
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim cane As New Bitmap("files/images/varie/0.png")
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		hbase = hpag \ 6 : casotto = wpag \ 10
		livelli = 7
		base = 6
		' Thirty-six slots, but with r kept to 0..2 the highest index reached is 2*6+5 = 17.
		Dim somme(base ^ 2 - 1) As Integer
		For k = 0 To base ^ 2 - 1
			somme(k) = 0
		Next
		Dim consegna As String = "Disegna un insieme di biglie calcolando il valore dell'abaco in base " & base & "."
		e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		Dim temp(20) As Boolean
		For i = 0 To 20
			temp(i) = False
		Next
		For w = 1 To 6
			j2 = w * hbase + 20
			Do
				j1 = Rmnd(1, range, temp)
			Loop Until temp(j1)
			temp(j1) = True
			Dim immge As New Bitmap("files/images/varie/" & j1 & ".png")
			e.Graphics.DrawString(consegna, MyFont, Brushes.Blue, x, j2 - 20)
			Dim num As Integer = CInt(Rnd() * 9)
			Dim regular_color As Color = Color.FromName(ColorEng(num))
			Dim r As Integer
			Dim c As Integer
			' r is 0 to 2 and c 0 to 5; excluding index 0 leaves 17 pairs for six rows. r=1, c=4
			' gives index 10.
			Do
				r = CInt(Rnd() * 2)
				c = CInt(Rnd() * (base - 1))
			Loop Until (((somme(r * base + c) = 0) And ((r * base + c) > 0)))
			somme(r * base + c) = 1
			Dim abaco As New Abaco
			' The abacus sits 60 below j2, 10 lower than in the base-3 and base-5 sheets.
			abaco.DaiAbaco(e.Graphics, regular_color, r, c, base, wpag - 40, j2 + 60)
			e.Graphics.DrawLine(Pens.Green, x, j2 + 120, wpag, j2 + 120)
		Next
	End Sub

	' STAMPA ITEM 6
	Private Sub Item_6_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Item_6.PrintPage

		' Item_6 prints six rows of 8 to 30 marbles scattered in four staggered bands, each beside
		' a base-6 abacus with fixed digits.
		Randomize()
		Dim salto, numero, i, j, casotto, somma, sommatoria, num1, j2, w As Integer, n1, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim img_biglia As New Bitmap("files/images/varie/0.png")
		hbase = hpag \ 7 : casotto = wpag \ 10
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		livelli = 7
		base = 6 'dice che il numero sarà rappresentato in base base
		Dim consegna As String = "Raggruppa per " & base & " e rappresenta con l'abaco quanti gruppi hai ottenuto" & CrLf & "... e quanti elementi avanzano."
		e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		e.Graphics.DrawString(consegna, MyFont, Brushes.Blue, x, y + 35)
		For w = 1 To 6
			j2 = w * hbase + 20
			' coorda and coordb hold one position per marble; the loops fill and read indices 1 to
			' num1.
			Dim coorda(30) As Integer
			Dim coordb(30) As Integer
			' status is created anew for every row; num1 = CInt(Rnd()*22)+8 lies from 8 to 30,
			' inside its 31 slots, and because the array is fresh the first draw is always
			' accepted.
			Dim status(30) As Integer
			For j = 0 To 30
				status(j) = 0
			Next
			Do
				num1 = CInt(Rnd() * 22) + 8
			Loop Until status(num1) = 0
			status(num1) = 1
			For j = 1 To num1
				' Marbles step right by wpag\40; with wpag 650 the step is 16, so 30 marbles span
				' 480 units.
				coorda(j) = (wpag \ 40) * j
				' j Mod 4 cycles the marbles through four heights, 30, 50, 70 and 90 below j2,
				' each with 0 to 20 of jitter; marble 5 uses the same band as marble 1.
				If j Mod 4 = 0 Then
					coordb(j) = j2 + CInt(Rnd() * 20) + 30
				ElseIf j Mod 4 = 1 Then
					coordb(j) = j2 + CInt(Rnd() * 20) + 50
				ElseIf j Mod 4 = 2 Then
					coordb(j) = j2 + CInt(Rnd() * 20) + 70
				Else
					coordb(j) = j2 + CInt(Rnd() * 20) + 90
				End If
			Next
			For j = 1 To num1
				Dim bg As New biglia()
				' Marble positions add the left margin x, so the first sits at x plus one step.
				bg.DaiBiglia(e.Graphics, x + coorda(j), coordb(j))
			Next
			Dim abaco As New Abaco
			' Fixed base-6 digits 5 and 5 in white.
			abaco.DaiAbaco(e.Graphics, Color.White, base - 1, base - 1, base, wpag - 40, j2 + 90)
			e.Graphics.DrawLine(Pens.Green, x, j2 + 160, wpag, j2 + 160)
		Next
	End Sub

	' STAMPA ITEM 7
	Private Sub Item_7_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Item_7.PrintPage

		' Item_7 prints six base-7 abacus rows with random colours, each followed by two to four
		' numbered squares drawn by quadro.
		Randomize()
		Dim salto, numero, i, j, casotto, somma, sommatoria, j1, j2, k, w As Integer, n1, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		' dx and dy hold 10, but the drawing below uses the margins x and y.
		Dim dx As Integer = 10
		Dim dy As Integer = 10
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim cane As New Bitmap("files/images/cani/0.png")
		hbase = hpag \ 6 : casotto = wpag \ 10
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		livelli = 7
		base = 7
		' Forty-nine slots; with r kept to 0..2 the highest index is 2*7+6 = 20.
		Dim somme(base ^ 2 - 1) As Integer
		For k = 0 To base ^ 2 - 1
			somme(k) = 0
		Next
		Dim consegna As String = "Disegna il numero di giorni uguale a quello rappresentato dall'abaco."
		e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		Dim temp(20) As Boolean
		For i = 0 To 20
			temp(i) = False
		Next
		For w = 1 To 6
			j2 = w * hbase + 20
			Do
				j1 = Rmnd(1, range, temp)
			Loop Until temp(j1)
			temp(j1) = True
			Dim immge As New Bitmap("files/images/varie/" & j1 & ".png")
			e.Graphics.DrawString(consegna, MyFont, Brushes.Blue, x, j2 - 20)
			Dim num As Integer = CInt(Rnd() * 9)
			Dim regular_color As Color = Color.FromName(ColorEng(num))
			Dim r As Integer
			Dim c As Integer
			' Twenty usable pairs remain once index 0 is excluded; r=2, c=3 gives 17.
			Do
				r = CInt(Rnd() * 2)
				c = CInt(Rnd() * (base - 1))
			Loop Until (((somme(r * base + c) = 0) And ((r * base + c) > 0)))
			somme(r * base + c) = 1
			Dim abaco As New Abaco
			abaco.DaiAbaco(e.Graphics, regular_color, r, c, base, wpag - 40, j2 + 60)
			e.Graphics.DrawLine(Pens.Green, x, j2 + 120, wpag, j2 + 120)
			' salta is 1 to 3, and the loop runs 0 to salta, so 2 to 4 squares are drawn; each is
			' 50 right and 20 below the one before, and receives its number as the last argument.
			Dim salta As Integer = CInt(Rnd() * 2) + 1
			For numero = 0 To salta
				Dim q As New quadro()
				q.DaiQuadro(e.Graphics, x + 50 * numero, j2 + 20 * numero, numero)
			Next
		Next
	End Sub

	' STAMPA ITEM 8
	Private Sub Item_8_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Item_8.PrintPage
		' Item_8 prints six rows of 7 to 21 numbered squares scattered in four bands, each beside
		' a base-7 abacus with fixed digits.
		Randomize()
		Dim salto, numero, i, j, casotto, somma, sommatoria, num1, j2, w As Integer, picture_type, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		Dim dx As Integer = ps1.Margins.Left
		Dim dy As Integer = ps1.Margins.Top

		Dim area_pag As New RectangleF(dx, dy, wpag, hpag)
		Dim biglia As New Bitmap("files/images/varie/0.png")
		' Bands are ten units shorter than a sixth; with hpag 900 hbase is 140.
		hbase = hpag \ 6 - 10 : casotto = wpag \ 10

		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		livelli = 7
		base = 7 'dice che il numero sarà rappresentato in base base
		Dim consegna As String = "Raggruppa i giorni per settimane e rappresenta con l'abaco quante settimane hai ottenuto" & CrLf & "... e quanti giorni avanzano."
		e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, dx, dy)
		e.Graphics.DrawString(consegna, MyFont, Brushes.Blue, dx, dy + 35)
		' temp records counts already used, up to index 30.
		Dim temp(30) As Integer
		For j = 0 To 30
			temp(j) = 0
		Next
		For w = 1 To 6
			j2 = w * hbase + 20
			Dim coorda(30) As Integer
			Dim coordb(30) As Integer
			Do
				' CInt(Rnd()*14)+7 gives 7 to 21, fifteen counts for six rows.
				num1 = CInt(Rnd() * 14) + 7
			Loop Until temp(num1) = 0
			temp(num1) = 1
			' This loop starts at 0 and fills slot 0 too, but drawing starts at 1; squares step
			' right by wpag\30, 21 units at wpag 650.
			For j = 0 To num1
				coorda(j) = (wpag \ 30) * j
				' Four heights at 10, 45, 80 and 115 below j2, with 0 to 15 of jitter each.
				If j Mod 4 = 0 Then
					coordb(j) = j2 + CInt(Rnd() * 15) + 10
				ElseIf j Mod 4 = 1 Then
					coordb(j) = j2 + CInt(Rnd() * 15) + 45
				ElseIf j Mod 4 = 2 Then
					coordb(j) = j2 + CInt(Rnd() * 15) + 80
				Else
					coordb(j) = j2 + CInt(Rnd() * 15) + 115
				End If
			Next
			For j = 1 To num1
				Dim bg As New quadro()
				' Each square receives its running number j as the last argument, so the numbers
				' go from 1 to num1.
				bg.DaiQuadro(e.Graphics, dx + coorda(j), coordb(j), j)
			Next
			Dim abaco As New Abaco
			' Fixed base-7 digits 6 and 6 in white.
			abaco.DaiAbaco(e.Graphics, Color.White, base - 1, base - 1, base, wpag - 40, j2 + 90)
			e.Graphics.DrawLine(Pens.Green, dx, j2 + 160, wpag, j2 + 160)
		Next
	End Sub

	' STAMPA ITEM 9
	Private Sub Item_9_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Item_9.PrintPage
		' Item_9 prints six rows, each with one Byte_4 drawing for a distinct number.
		Randomize()
		Dim salto, numero, i, j, casotto, somma, sommatoria, num1, j2, w As Integer, picture_type, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		Dim dx As Integer = ps1.Margins.Left
		Dim dy As Integer = ps1.Margins.Top

		Dim area_pag As New RectangleF(dx, dy, wpag, hpag)
		Dim biglia As New Bitmap("files/images/cani/0.png")
		hbase = hpag \ 7 : casotto = wpag \ 10

		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		livelli = 7
		base = 2 'dice che il numero sarà rappresentato in base base
		Dim consegna As String = "Disegna le biglie che corrispondono al numero indicato dall'abaco di base 2"
		e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, dx, dy)
		e.Graphics.DrawString(consegna, MyFont, Brushes.Blue, dx, dy + 35)
		' Sixteen slots, matching the largest number drawn below.
		Dim temp(15) As Integer
		For j = 0 To 15
			temp(j) = 0
		Next
		For w = 1 To 6
			j2 = w * hbase + 20
			Do
				' CInt(Rnd()*8)+7 gives 7 to 15, nine values for six rows.
				num1 = CInt(Rnd() * 8) + 7
			Loop Until temp(num1) = 0
			temp(num1) = 1
			Dim bg As New Byte_4
			' DaiByte receives the number num1 and a point 300 left of wpag and 140 below j2.
			bg.DaiByte(e.Graphics, num1, wpag - 300, j2 + 140)
			e.Graphics.DrawLine(Pens.Green, dx, j2 + 160, wpag, j2 + 160)
		Next
	End Sub

	' STAMPA ITEM 10
	Private Sub Item_10_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Item_10.PrintPage
		' Item_10 prints six rows of 1 to 15 scattered marbles, each beside a Byte_4 drawing given
		' 0.
		Randomize()
		Dim salto, numero, i, j, casotto, somma, sommatoria, num1, j2, w As Integer, picture_type, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		Dim dx As Integer = ps1.Margins.Left
		Dim dy As Integer = ps1.Margins.Top

		Dim area_pag As New RectangleF(dx, dy, wpag, hpag)
		Dim img_biglia As New Bitmap("files/images/cani/0.png")
		hbase = hpag \ 7 : casotto = wpag \ 10

		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		livelli = 7
		base = 2 'dice che il numero sarà rappresentato in base base
		Dim consegna As String = "Devi raggruppare a più livelli in base 2 ..." & CrLf & "... segui le indicazioni dell'insegnante."
		e.Graphics.DrawString(Intestazione, MyFont, Brushes.Red, dx, dy)
		e.Graphics.DrawString(consegna, MyFont, Brushes.Blue, dx, dy + 35)

		Dim temp(15) As Integer
		For j = 0 To 15
			temp(j) = 0
		Next
		For w = 1 To 6
			j2 = w * hbase + 20
			Dim coorda(30) As Integer
			Dim coordb(30) As Integer
			Do
				' CInt(Rnd()*14)+1 gives 1 to 15, inside temp's sixteen slots.
				num1 = CInt(Rnd() * 14) + 1
			Loop Until temp(num1) = 0
			temp(num1) = 1

			For j = 1 To num1
				' Marbles step right by wpag\25, 26 units at wpag 650, in the same four staggered
				' bands as Item_6.
				coorda(j) = (wpag \ 25) * j
				If j Mod 4 = 0 Then
					coordb(j) = j2 + CInt(Rnd() * 20) + 30
				ElseIf j Mod 4 = 1 Then
					coordb(j) = j2 + CInt(Rnd() * 20) + 50
				ElseIf j Mod 4 = 2 Then
					coordb(j) = j2 + CInt(Rnd() * 20) + 70
				Else
					coordb(j) = j2 + CInt(Rnd() * 20) + 90
				End If
			Next
			For j = 1 To num1
				Dim bg As New biglia()
				bg.DaiBiglia(e.Graphics, dx + coorda(j), coordb(j))
			Next
			Dim ll As New Byte_4

			' The number passed is 0, not num1.
			ll.DaiByte(e.Graphics, 0, wpag - 40, j2 + 90)
			e.Graphics.DrawLine(Pens.Green, dx, j2 + 160, wpag, j2 + 160)
		Next
	End Sub


	Private Sub V_item_1()

		' V_item_1 draws the base-5 sheet onto RTB through CreateGraphics. Nothing is kept by the
		' control, so the picture lasts only until RTB next repaints. The page size still comes
		' from pgraf, but here one unit is a screen pixel, not a hundredth of an inch.
		Randomize()
		Dim salto, numero, i, j, casotto, somma, sommatoria, j1, j2, k, w As Integer, n1, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim rot As Integer
		Dim rotation As RotateFlipType
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		Dim d As Graphics = Me.RTB.CreateGraphics
		' Wipes whatever an earlier sheet left on the control.
		d.Clear(Color.White)
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim cane As New Bitmap("files/images/cani/0.png")

		base = 5 : livelli = 7
		hbase = hpag \ 6 : casotto = wpag \ 10

		Dim consegna As String = "Disegna                per il numero indicato dall'abaco."
		d.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		Dim temp(20) As Boolean
		For i = 0 To 20
			temp(i) = False
		Next
		For w = 1 To 6
			' Rows start 70 below each band boundary, lower than in the printed Item_1.
			j2 = w * hbase + 70
			Do
				j1 = Rmnd(1, range, temp)
			Loop Until temp(j1)
			temp(j1) = True
			Dim immge As New Bitmap("files/images/varie/" & j1 & ".png")
			d.DrawString(consegna, MyFont, Brushes.Blue, x, j2)
			d.DrawImage(immge, 170, j2 - 10)
			Dim num As Integer = CInt(Rnd() * 9)
			Dim regular_color As Color = Color.FromName(ColorEng(num))
			' r is 0 or 1 and c 0 to 4, drawn without somme, so two rows can show the same digits.
			Dim r As Integer = CInt(Rnd() * 1)
			Dim c As Integer = CInt(Rnd() * 4)
			Dim abaco As New Abaco
			' The abacus sits 100 in from the right edge, further in than on paper.
			abaco.DaiAbaco(d, regular_color, r, c, base, wpag - 100, j2 + 90)
			d.DrawLine(Pens.Green, x, j2 + 160, wpag, j2 + 160)
		Next
		' Releases the graphics object obtained from CreateGraphics.
		d.Dispose()
	End Sub

	Private Sub V_item_2()
		Dim i, j As Integer

		' V_item_2 is the screen form of Item_2: two picture groups per row and a base-5 abacus
		' with fixed digits 4 and 4.
		Randomize()
		Dim salto, numero As Integer
		Dim decade As String
		Dim d As Graphics = Me.RTB.CreateGraphics
		d.Clear(Color.White)
		Dim casotto, somma, sommatoria, num1, num2, j2, w As Integer, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		base = 5
		Dim biglia As New Bitmap("files/images/cani/0.png")

		hbase = hpag \ 6 : casotto = wpag \ 10
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		livelli = 7
		Dim consegna As String = "Raggruppa per 5 e rappresenta con l'abaco quante mani hai ottenuto" & CrLf & "... e quante dita avanzano."
		d.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		d.DrawString(consegna, MyFont, Brushes.Blue, x, y + 35)
		' Same bookkeeping as Item_2: seventeen slots for totals from 0 to 16.
		Dim temp(16) As Integer
		For i = 0 To 16
			temp(i) = 0
		Next
		For w = 1 To 6
			Dim foto1, foto2, index_immagine, rot As Integer
			Dim image_foto_1, image_foto_2 As Bitmap
			Dim r As Integer
			Dim c As Integer
			' Six bands here, against seven in the printed version, starting 70 below each
			' boundary.
			j2 = w * hbase + 70
			Do
				num1 = CInt(Rnd() * 8)
				num2 = CInt(Rnd() * 8)
			Loop Until temp(num1 + num2) = 0
			temp(num1 + num2) = 1
			For j = 1 To num1
				foto1 = CInt(Rnd() * (range - 1))
				image_foto_1 = New Bitmap("files/images/varie/" & foto1 & ".png")
				rot = CInt(Rnd() * 1)
				Dim rotation As RotateFlipType
				If rot = 0 Then rotation = RotateFlipType.RotateNoneFlipX Else rotation = RotateFlipType.RotateNoneFlipNone
				image_foto_1.RotateFlip(rotation)
				d.DrawImage(image_foto_1, j * casotto + 10, j2)
			Next
			For j = 1 To num2
				foto2 = CInt(Rnd() * (range - 1))
				image_foto_2 = New Bitmap("files/images/varie/" & foto2 & ".png")
				rot = CInt(Rnd() * 1)
				Dim rotation As RotateFlipType
				If rot = 0 Then rotation = RotateFlipType.RotateNoneFlipX Else rotation = RotateFlipType.RotateNoneFlipNone
				image_foto_2.RotateFlip(rotation)
				' The second group is 70 below the first, against 60 on paper.
				d.DrawImage(image_foto_2, j * casotto, j2 + 70)
			Next
			Dim abaco As New Abaco
			abaco.DaiAbaco(d, Color.White, 4, 4, base, wpag - 100, j2 + 90)
			d.DrawLine(Pens.Green, x, j2 + 160, wpag, j2 + 160)
		Next
		d.Dispose()
	End Sub

	Private Sub V_item_3()

		' V_item_3 is the screen form of Item_3, the base-3 sheet with a distinct non-zero digit
		' pair per row.
		Randomize()
		Dim salto, numero, i, j, casotto, somma, sommatoria, j1, j2, k, w As Integer, n1, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim rot As Integer
		Dim rotation As RotateFlipType
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		Dim d As Graphics = Me.RTB.CreateGraphics
		d.Clear(Color.White)
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim cane As New Bitmap("files/images/cani/0.png")

		hbase = hpag \ 6 : casotto = wpag \ 10
		livelli = 7
		base = 3
		Dim somme(base ^ 2 - 1) As Integer
		For k = 0 To base ^ 2 - 1
			somme(k) = 0
		Next
		Dim consegna As String = "Disegna                per il numero indicato dall'abaco in base " & base & "."
		d.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		Dim temp(20) As Boolean
		For i = 0 To 20
			temp(i) = False
		Next
		For w = 1 To 6
			j2 = w * hbase + 20
			Do
				j1 = Rmnd(1, range, temp)
			Loop Until temp(j1)
			temp(j1) = True
			Dim immge As New Bitmap("files/images/varie/" & j1 & ".png")
			d.DrawString(consegna, MyFont, Brushes.Blue, x, j2 - 20)
			d.DrawImage(immge, 170, j2 - 30)
			Dim num As Integer = CInt(Rnd() * 9)
			Dim regular_color As Color = Color.FromName(ColorEng(num))
			Dim r As Integer
			Dim c As Integer
			' As in Item_3: r and c from 0 to 2, an unused index r*3+c other than 0.
			Do
				r = CInt(Rnd() * (base - 1))
				c = CInt(Rnd() * (base - 1))
			Loop Until (((somme(r * base + c) = 0) And ((r * base + c) > 0)))
			somme(r * base + c) = 1

			Dim abaco As New Abaco
			' 140 in from the right edge on screen.
			abaco.DaiAbaco(d, regular_color, r, c, base, wpag - 140, j2 + 50)
			d.DrawLine(Pens.Green, x, j2 + 120, wpag, j2 + 120)
		Next
		d.Dispose()
	End Sub

	Private Sub V_item_4()
		' V_item_4 is the screen form of Item_4: one group of 0 to 8 pictures per row and base-3
		' digits 2 and 2.
		Randomize()
		Dim salto, numero, i, j As Integer, casotto As Integer, somma As Integer, sommatoria As Integer, j1 As Integer
		Dim d As Graphics = Me.RTB.CreateGraphics
		d.Clear(Color.White)
		Dim num1 As Integer, j2 As Integer, w As Integer, hbase As Integer, hpag As Integer, wpag As Integer, x As Integer, y As Integer, right As Integer, base As Integer, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim biglia As New Bitmap("files/images/varie/0.png")

		hbase = hpag \ 7 : casotto = wpag \ 10
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		livelli = 7
		Dim temp(8) As Integer
		For i = 0 To 8
			temp(i) = 0
		Next
		base = 3           'dice che il numero sarà rappresentato in base b
		Dim consegna As String = "Raggruppa per 3 e rappresenta con l'abaco quanti gruppi hai ottenuto" & CrLf & "... e quanti elementi avanzano."
		d.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		d.DrawString(consegna, MyFont, Brushes.Blue, x, y + 35)
		For w = 1 To 6
			j2 = w * hbase + 50
			' Counts 0 to 8, each used once on the sheet.
			Do
				num1 = CInt(Rnd() * 8)
			Loop Until temp(num1) = 0
			temp(num1) = 1
			For j = 1 To num1
				Dim foto1 As Integer = CInt(Rnd() * (range - 1))
				Dim image_foto As New Bitmap("files/images/varie/" & foto1 & ".png")
				Dim rot As Integer = CInt(Rnd() * 1)
				Dim rotation As RotateFlipType
				If rot = 0 Then rotation = RotateFlipType.RotateNoneFlipX Else rotation = RotateFlipType.RotateNoneFlipNone
				image_foto.RotateFlip(rotation)
				right = CInt(Rnd() * 60) + 40
				d.DrawImage(image_foto, j * casotto + 10, j2 + right)
			Next
			Dim abaco As New Abaco
			' 120 in from the right edge on screen.
			abaco.DaiAbaco(d, Color.White, base - 1, base - 1, base, wpag - 120, j2 + 90)
			d.DrawLine(Pens.Green, x, j2 + 160, wpag, j2 + 160)
		Next
		d.Dispose()
	End Sub

	Private Sub V_item_5()
		Dim i, j As Integer

		' V_item_5 is the screen form of Item_5: six base-6 abacus rows in random colours.
		Randomize()
		Dim salto, numero As Integer
		Dim decade As String
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		Dim d As Graphics = Me.RTB.CreateGraphics
		d.Clear(Color.White)
		Dim casotto, somma, sommatoria, j1, j2, k, w As Integer, n1, hbase, hpag, wpag, x, y, base, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim cane As New Bitmap("files/images/cani/0.png")

		hbase = hpag \ 6 : casotto = wpag \ 10
		livelli = 7
		base = 6
		Dim somme(base ^ 2 - 1) As Integer
		For k = 0 To base ^ 2 - 1
			somme(k) = 0
		Next
		Dim consegna As String = "Disegna un insieme di biglie calcolando il valore dell'abaco in base " & base & "."
		d.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		Dim temp(20) As Boolean
		For i = 0 To 20
			temp(i) = False
		Next
		For w = 1 To 6
			j2 = w * hbase + 20
			Do
				j1 = Rmnd(1, range, temp)
			Loop Until temp(j1)
			temp(j1) = True
			Dim immge As New Bitmap("files/images/varie/" & j1 & ".png")
			d.DrawString(consegna, MyFont, Brushes.Blue, x, j2 - 20)
			Dim num As Integer = CInt(Rnd() * 9)
			Dim regular_color As Color = Color.FromName(ColorEng(num))
			Dim r As Integer
			Dim c As Integer
			' r 0 to 2 and c 0 to 5, giving indices up to 17, each non-zero index used at most
			' once.
			Do
				r = CInt(Rnd() * 2)
				c = CInt(Rnd() * (base - 1))
			Loop Until (((somme(r * base + c) = 0) And ((r * base + c) > 0)))
			somme(r * base + c) = 1
			Dim abaco As New Abaco
			abaco.DaiAbaco(d, regular_color, r, c, base, wpag - 120, j2 + 60)
			d.DrawLine(Pens.Green, x, j2 + 120, wpag, j2 + 120)
		Next
		d.Dispose()
	End Sub

	Private Sub V_item_6()
		Dim i As Integer, j As Integer

		' V_item_6 is the screen form of Item_6: 8 to 30 marbles in four bands per row, beside
		' base-6 digits 5 and 5.
		Randomize()
		Dim salto As Integer, numero As Integer
		Dim decade As String
		Dim d As Graphics = Me.RTB.CreateGraphics
		d.Clear(Color.White)


		Dim casotto As Integer, somma As Integer, sommatoria As Integer, num1 As Integer, j2 As Integer, w As Integer, hbase As Integer, hpag As Integer, wpag As Integer, x As Integer, y As Integer, base As Integer, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim img_biglia As New Bitmap("files/images/varie/0.png")
		hbase = hpag \ 7 : casotto = wpag \ 10
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		livelli = 7
		base = 6 'dice che il numero sarà rappresentato in base base
		Dim consegna As String = "Raggruppa per " & base & " e rappresenta con l'abaco quanti gruppi hai ottenuto" & CrLf & "... e quanti elementi avanzano."
		d.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		d.DrawString(consegna, MyFont, Brushes.Blue, x, y + 35)

		For w = 1 To 6
			j2 = w * hbase + 20
			Dim coorda(30) As Integer
			Dim coordb(30) As Integer
			' Recreated per row exactly as in Item_6, so the first draw of each row is accepted.
			Dim status(30) As Integer
			For j = 0 To 30
				status(j) = 0
			Next
			Do
				num1 = CInt(Rnd() * 22) + 8
			Loop Until status(num1) = 0
			status(num1) = 1
			For j = 1 To num1
				' Same horizontal step wpag\40 and the same band heights as the printed version.
				coorda(j) = (wpag \ 40) * j
				If j Mod 4 = 0 Then
					coordb(j) = j2 + CInt(Rnd() * 20) + 30
				ElseIf j Mod 4 = 1 Then
					coordb(j) = j2 + CInt(Rnd() * 20) + 50
				ElseIf j Mod 4 = 2 Then
					coordb(j) = j2 + CInt(Rnd() * 20) + 70
				Else
					coordb(j) = j2 + CInt(Rnd() * 20) + 90
				End If
			Next
			For j = 1 To num1
				Dim bg As New biglia()
				bg.DaiBiglia(d, x + coorda(j), coordb(j))
			Next
			Dim abaco As New Abaco
			abaco.DaiAbaco(d, Color.White, base - 1, base - 1, base, wpag - 120, j2 + 90)
			d.DrawLine(Pens.Green, x, j2 + 160, wpag, j2 + 160)
		Next
		d.Dispose()
	End Sub
	Private Sub V_item_7()
		Dim i As Integer, j As Integer

		' V_item_7 is the screen form of Item_7: base-7 rows in random colours, each followed by 2
		' to 4 numbered squares.
		Randomize()
		Dim salto As Integer, numero As Integer
		Dim decade As String
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		Dim d As Graphics = Me.RTB.CreateGraphics


		d.Clear(Color.White)

		Dim casotto As Integer, somma As Integer, sommatoria As Integer, j1 As Integer, j2 As Integer, k As Integer, w As Integer, n1 As Integer, hbase As Integer, hpag As Integer, wpag As Integer, x As Integer, y As Integer, base As Integer, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		Dim dx As Integer = 10
		Dim dy As Integer = 10

		x = ps1.Margins.Left
		y = ps1.Margins.Top
		Dim area_pag As New RectangleF(x, y, wpag, hpag)
		Dim cane As New Bitmap("files/images/cani/0.png")

		hbase = hpag \ 6 : casotto = wpag \ 10
		livelli = 7
		base = 7
		Dim somme(base ^ 2 - 1) As Integer
		For k = 0 To base ^ 2 - 1
			somme(k) = 0
		Next
		Dim consegna As String = "Disegna il numero di giorni uguale a quello rappresentato dall'abaco."
		d.DrawString(Intestazione, MyFont, Brushes.Red, x, y)
		Dim temp(20) As Boolean
		For i = 0 To 20
			temp(i) = False
		Next
		For w = 1 To 6
			j2 = w * hbase + 20
			Do
				j1 = Rmnd(1, range, temp)
			Loop Until temp(j1)
			temp(j1) = True
			Dim immge As New Bitmap("files/images/varie/" & j1 & ".png")
			d.DrawString(consegna, MyFont, Brushes.Blue, x, j2 - 20)
			Dim num As Integer = CInt(Rnd() * 9)
			Dim regular_color As Color = Color.FromName(ColorEng(num))
			Dim r As Integer
			Dim c As Integer
			Do
				r = CInt(Rnd() * 2)
				c = CInt(Rnd() * (base - 1))
			Loop Until (((somme(r * base + c) = 0) And ((r * base + c) > 0)))
			somme(r * base + c) = 1
			Dim abaco As New Abaco
			abaco.DaiAbaco(d, regular_color, r, c, base, wpag - 120, j2 + 60)
			d.DrawLine(Pens.Green, x, j2 + 120, wpag, j2 + 120)
			' salta is 1 to 3, so the loop draws salta+1 squares, each 50 right and 20 below the
			' previous.
			Dim salta As Integer = CInt(Rnd() * 2) + 1
			For numero = 0 To salta
				Dim q As New quadro()
				q.DaiQuadro(d, x + 50 * numero, j2 + 20 * numero, numero)
			Next
		Next
		d.Dispose()
	End Sub

	Private Sub V_item_8()

		' V_item_8 is the screen form of Item_8, but it positions the header and squares from a
		' fixed 10-unit offset dx, dy instead of the page margins.
		Randomize()
		Dim salto As Integer, numero As Integer, i As Integer, j As Integer, casotto As Integer, somma As Integer, sommatoria As Integer, num1 As Integer, j2 As Integer, w As Integer
		Dim decade As String
		Dim picture_type As Integer, hbase As Integer, hpag As Integer, wpag As Integer, x As Integer, y As Integer, base As Integer, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right

		Dim dx As Integer = 10
		Dim dy As Integer = 10

		Dim area_pag As New RectangleF(dx, dy, wpag, hpag)
		Dim d As Graphics = Me.RTB.CreateGraphics


		d.Clear(Color.White)

		Dim biglia As New Bitmap("files/images/varie/0.png")
		hbase = hpag \ 6 - 10 : casotto = wpag \ 10
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		livelli = 7
		base = 7 'dice che il numero sarà rappresentato in base base
		Dim consegna As String = "Raggruppa i giorni per settimane e rappresenta con l'abaco quante settimane hai ottenuto" & CrLf & "... e quanti giorni avanzano."
		d.DrawString(Intestazione, MyFont, Brushes.Red, dx, dy)
		d.DrawString(consegna, MyFont, Brushes.Blue, dx, dy + 35)
		Dim temp(30) As Integer
		For j = 0 To 30
			temp(j) = 0
		Next
		For w = 1 To 6
			j2 = w * hbase + 20
			Dim coorda(30) As Integer
			Dim coordb(30) As Integer
			'N.B. servirà solo in base 7
			Do
				' 7 to 21 squares, each count used once on the sheet.
				num1 = CInt(Rnd() * 14) + 7
			Loop Until temp(num1) = 0
			temp(num1) = 1
			For j = 0 To num1
				coorda(j) = (wpag \ 30) * j
				If j Mod 4 = 0 Then
					coordb(j) = j2 + CInt(Rnd() * 15) + 10
				ElseIf j Mod 4 = 1 Then
					coordb(j) = j2 + CInt(Rnd() * 15) + 45
				ElseIf j Mod 4 = 2 Then
					coordb(j) = j2 + CInt(Rnd() * 15) + 80
				Else
					coordb(j) = j2 + CInt(Rnd() * 15) + 115
				End If
			Next
			' Squares are numbered 1 to num1 through the last argument.
			For j = 1 To num1
				Dim bg As New quadro()
				bg.DaiQuadro(d, dx + coorda(j), coordb(j), j)
			Next
			Dim abaco As New Abaco
			abaco.DaiAbaco(d, Color.White, base - 1, base - 1, base, wpag - 120, j2 + 90)
			d.DrawLine(Pens.Green, dx, j2 + 160, wpag, j2 + 160)
		Next
		d.Dispose()
	End Sub

	Private Sub V_item_9()
		Dim i As Integer, j As Integer

		' V_item_9 is the screen form of Item_9: one Byte_4 drawing per row for a distinct number
		' from 7 to 15.
		Randomize()
		Dim salto As Integer, numero As Integer
		Dim decade As String
		Dim d As Graphics = Me.RTB.CreateGraphics
		d.Clear(Color.White)
		Dim casotto As Integer, somma As Integer, sommatoria As Integer, num1 As Integer, picture_type As Integer, j2 As Integer, w As Integer, hbase As Integer, hpag As Integer, wpag As Integer, x As Integer, y As Integer, base As Integer, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right

		Dim dx As Integer = 10
		Dim dy As Integer = 10

		Dim area_pag As New RectangleF(dx, dy, wpag, hpag)
		Dim biglia As New Bitmap("files/images/cani/0.png")
		hbase = hpag \ 7 : casotto = wpag \ 10
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		livelli = 7
		base = 2 'dice che il numero sarà rappresentato in base base
		Dim consegna As String = "Disegna le biglie che corrispondono al numero indicato dall'abaco di base 2"
		d.DrawString(Intestazione, MyFont, Brushes.Red, dx, dy)
		d.DrawString(consegna, MyFont, Brushes.Blue, dx, dy + 35)
		Dim temp(15) As Integer
		For j = 0 To 15
			temp(j) = 0
		Next
		For w = 1 To 6
			Dim r As Integer
			Dim c As Integer
			j2 = w * hbase + 20
			Do
				num1 = CInt(Rnd() * 8) + 7
			Loop Until temp(num1) = 0
			temp(num1) = 1
			Dim bg As New Byte_4
			' Same placement as on paper: 300 left of wpag and 140 below j2.
			bg.DaiByte(d, num1, wpag - 300, j2 + 140)
			d.DrawLine(Pens.Green, dx, j2 + 160, wpag, j2 + 160)
		Next
		d.Dispose()
	End Sub

	Private Sub V_item_10()
		Dim i As Integer, j As Integer

		' V_item_10 is the screen form of Item_10: 1 to 15 marbles per row and a Byte_4 drawing
		' given 0.
		Randomize()
		Dim salto As Integer, numero As Integer
		Dim decade As String
		Dim d As Graphics = Me.RTB.CreateGraphics

		d.Clear(Color.White)
		Dim casotto As Integer, somma As Integer, sommatoria As Integer, num1 As Integer, picture_type As Integer, j2 As Integer, w As Integer, hbase As Integer, hpag As Integer, wpag As Integer, x As Integer, y As Integer, base As Integer, livelli As Integer
		Dim ps1 As PageSettings = pgraf.DefaultPageSettings
		hpag = ps1.PaperSize.Height - ps1.Margins.Top - ps1.Margins.Bottom
		wpag = ps1.PaperSize.Width - ps1.Margins.Left - ps1.Margins.Right
		Dim dx As Integer = 10
		Dim dy As Integer = 10

		Dim area_pag As New RectangleF(dx, dy, wpag, hpag)
		Dim img_biglia As New Bitmap("files/images/cani/0.png")
		hbase = hpag \ 7 : casotto = wpag \ 10
		Dim sf As New StringFormat(StringFormatFlags.LineLimit)
		livelli = 7
		base = 2 'dice che il numero sarà rappresentato in base base
		Dim consegna As String = "Devi raggruppare a più livelli in base 2 ..." & CrLf & "... segui le indicazioni dell'insegnante."
		d.DrawString(Intestazione, MyFont, Brushes.Red, dx, dy)
		d.DrawString(consegna, MyFont, Brushes.Blue, dx, dy + 35)
		Dim temp(15) As Integer
		For j = 0 To 15
			temp(j) = 0
		Next
		For w = 1 To 6
			Dim r As Integer
			Dim c As Integer
			j2 = w * hbase + 20
			Dim coorda(30) As Integer
			Dim coordb(30) As Integer
			Do
				num1 = CInt(Rnd() * 14) + 1
			Loop Until temp(num1) = 0
			temp(num1) = 1
			For j = 1 To num1
				coorda(j) = (wpag \ 25) * j
				If j Mod 4 = 0 Then
					coordb(j) = j2 + CInt(Rnd() * 20) + 30
				ElseIf j Mod 4 = 1 Then
					coordb(j) = j2 + CInt(Rnd() * 20) + 50
				ElseIf j Mod 4 = 2 Then
					coordb(j) = j2 + CInt(Rnd() * 20) + 70
				Else
					coordb(j) = j2 + CInt(Rnd() * 20) + 90
				End If
			Next
			For j = 1 To num1
				Dim bg As New biglia()
				bg.DaiBiglia(d, dx + coorda(j), coordb(j))
			Next
			Dim bg1 As New Byte_4
			' Placed 200 left of wpag, against 40 on paper.
			bg1.DaiByte(d, 0, wpag - 200, j2 + 90)
			d.DrawLine(Pens.Green, dx, j2 + 160, wpag, j2 + 160)
		Next
		d.Dispose()
	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		' Opens DataForm2 modally with this form's owner as its parent and waits until it closes.
		Dim fa As New DataForm2
		fa.ShowDialog(Me.Owner)
	End Sub

	Private Sub lblNavLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNavLocation.Click

	End Sub

	Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
		' Loads the table, shows any database error, then shows the current position.
		Try
			Me.LoadDataSet()
		Catch ex As System.Exception
			System.Windows.Forms.MessageBox.Show(ex.Message)
		End Try
		Me.objopeSet_PositionChanged()
		' The button's picture is removed after the first press, whether or not the load
		' succeeded.
		Me.Button4.Image = Nothing
	End Sub

	' inizializzazione di variabili con valori radio
	Dim livello As Integer
	Dim RisultStr As String
	''' <summary>
	''' Counts the available pictures, sizes RTB and restores the saved institution name before any
	''' sheet is drawn.
	''' </summary>
	Private Sub DataForm1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' definizione di variabili di working area
		Dim app As Rectangle ' rettangolo in cui stampare
		Dim newsize As Size ' dimensioni della figura
		' viene fatta un 'analisi della dimensione della cartella
		Dim path As String
		' The picture folder is taken relative to the directory the program started in.
		path = Environment.CurrentDirectory & "\files\images\varie"
		' ChDir changes the process-wide current directory, which every relative path in this form
		' depends on.
		ChDir(path)
		Dim di As New IO.DirectoryInfo(CurDir())
		Dim fi As IO.FileInfo
		Dim span As Integer

		' range counts every file in the folder, whatever its extension; sheets pick picture
		' numbers from it, so a stray extra file raises a number whose .png does not exist.
		range = di.GetFiles().Length
		' Three levels up is the starting directory again, so paths such as files/images/... and
		' files/istituzione resolve from there.
		ChDir("..\..\..")
		' RTB takes the width to the right of GroupBox2, less a 22-pixel allowance.
		RTB.Width = Me.Width - (GroupBox2.Width + GroupBox2.Left + 22)
		Dim nome As String = "files/istituzione"
		' When the file is missing the institution box keeps its designer text.
		If System.IO.File.Exists(nome) Then
			' File number 1 is opened and closed around this single read; EditIstituzione_Leave
			' uses the same number for writing.
			FileOpen(1, nome, OpenMode.Input)
			' LOF gives the file length in bytes, so InputString reads the whole file into the
			' box.
			Me.EditIstituzione.Text = InputString(1, CInt(LOF(1)))
			FileClose(1)
			aperto = True
		End If
		aperto = True

	End Sub


	Private VSFalse As Boolean
	Private WithEvents pdoc As New System.Drawing.Printing.PrintDocument
	Private WithEvents pris As New System.Drawing.Printing.PrintDocument
	Private undo(50) As String ' memoria di undo
	Private aperto As Boolean	' informazione su documento aperto con numeri dimostrativi
	''' <summary>
	''' Ten colour names, indices 0 to 9, turned into Colors by name; the sheets choose among them
	''' with CInt(Rnd()*9).
	''' </summary>
	Private ColorEng() As String = {"Brown", "Red", "Green", "Magenta", "Yellow", "Gray", "Maroon", "Blue", "Orange", "Cyan"}	' definizione dei colori disponibili
	''' <summary>
	''' Number of files in the varie folder, set once at Load and used as the upper bound for
	''' picture numbers.
	''' </summary>
	Private range As Integer
	''' <summary>
	''' Font for the header and every instruction, on screen and on paper; the Font toolbar button
	''' replaces it.
	''' </summary>
	Private MyFont As System.Drawing.Font = New Font("Arial", 12)
	''' <summary>
	''' Its default page settings give every sheet, printed or on screen, its page size and margins,
	''' even though the Item documents are the ones printed.
	''' </summary>
	Private WithEvents pgraf As New System.Drawing.Printing.PrintDocument
	''' <summary>
	''' Each Item document prints one page through its own PrintPage handler; HasMorePages is never
	''' set, so one page is all it prints.
	''' </summary>
	Private WithEvents Item_1 As New System.Drawing.Printing.PrintDocument
	Private WithEvents Item_2 As New System.Drawing.Printing.PrintDocument
	Private WithEvents Item_3 As New System.Drawing.Printing.PrintDocument
	Private WithEvents Item_4 As New System.Drawing.Printing.PrintDocument
	Private WithEvents Item_5 As New System.Drawing.Printing.PrintDocument
	Private WithEvents Item_6 As New System.Drawing.Printing.PrintDocument
	Private WithEvents Item_7 As New System.Drawing.Printing.PrintDocument
	Private WithEvents Item_8 As New System.Drawing.Printing.PrintDocument
	Private WithEvents Item_9 As New System.Drawing.Printing.PrintDocument
	Private WithEvents Item_10 As New System.Drawing.Printing.PrintDocument
	Private NomeArg1() As String = {"cani", "gatti", "topi", "bimbi", "api", "bibite"}
	Private NomeArg2() As String = {"ossi", "palle", "formaggio", "alimenti", "fiori", "cannucce"}
	Private Intesta(50) As String

	''' <summary>
	''' Header line printed at the top of every sheet: surname, name, today's date as day/month/year
	''' without leading zeros, and the institution between double asterisks.
	''' </summary>
	Public Function Intestazione() As String

		' Only the surname is tested; with it empty a blank "Nome:" line is printed for
		' handwriting, even when a first name was typed.
		If editCognome.Text <> "" Then
			Return editCognome.Text & " " & editNome.Text & "        " & _
				Format(Now, "d/M/yyyy") & "    **" & EditIstituzione.Text & "**"     ' l'intestazione riportata nella stampa
		Else
			Return "Nome:_________________________       " & _
				Format(Now, "d/M/yyyy") & "    **" & EditIstituzione.Text & "**"
		End If
	End Function
	''' <summary>
	''' Saves the institution name whenever the box loses focus, for the Load handler to restore
	''' next time.
	''' </summary>
	Private Sub EditIstituzione_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditIstituzione.Leave

		Dim nome As String = "files/istituzione"
		' The text is trimmed before saving, so leading and trailing spaces are not restored.
		Dim stringa As String = Me.EditIstituzione.Text.Trim
		stringa = String.Intern(stringa)
		' The files folder is made first if it is missing.
		System.IO.Directory.CreateDirectory("files")
		' OpenMode.Output replaces any earlier content, so the file always holds just the last
		' name saved.
		FileOpen(1, nome, OpenMode.Output)
		Print(1, stringa)
		FileClose(1)
	End Sub

	' routine di intercettazione click su radio buttons
	Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton6.CheckedChanged, RadioButton5.CheckedChanged, RadioButton4.CheckedChanged
		' Tag is read late-bound and Val takes its leading number, giving 0 when the tag has none;
		' the event fires both when a button is checked and when it is unchecked.
		Dim stringa As String = CStr(sender.tag)
		livello = CInt(Val(stringa))
	End Sub

	''' <summary>
	''' End stops the program at once, without raising the form's closing events.
	''' </summary>
	Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
		End
	End Sub

	Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
		Dim fa As New Form2
		' Opens Form2 modally over this form's owner.
		fa.ShowDialog(Me.Owner)
	End Sub

	Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
		' The toolbar is dispatched by button index: 1 draws on screen, 2 previews, 3 prints and 5
		' picks the font; any other index does nothing.
		Select Case ToolBar1.Buttons.IndexOf(e.Button)
			' Each branch empties RTB's text before the sheet for the first checked radio button
			' is drawn over it; with none checked nothing is drawn.
			Case 1      ' click su genera scheda
				If RadioButton1.Checked Then
					Me.RTB.Clear()
					V_item_1()
				ElseIf RadioButton2.Checked Then
					Me.RTB.Clear()
					V_item_2()
				ElseIf RadioButton3.Checked Then
					Me.RTB.Clear()
					V_item_3()
				ElseIf RadioButton4.Checked Then
					Me.RTB.Clear()
					V_item_4()
				ElseIf RadioButton5.Checked Then
					Me.RTB.Clear()
					V_item_5()
				ElseIf RadioButton6.Checked Then
					Me.RTB.Clear()
					V_item_6()
				ElseIf RadioButton7.Checked Then
					Me.RTB.Clear()
					V_item_7()
				ElseIf RadioButton8.Checked Then
					Me.RTB.Clear()
					V_item_8()
				ElseIf RadioButton9.Checked Then
					Me.RTB.Clear()
					V_item_9()
				ElseIf RadioButton10.Checked Then
					Me.RTB.Clear()
					V_item_10()
				End If
			Case 2      ' click su anteprima di stampa
				' A new preview dialog is made on every click.
				Dim pre As New PrintPreviewDialog
				Try
					' The first checked radio button picks the document; with none checked
					' pre.Document stays Nothing, reading its PrintController throws, and the
					' Catch below shows its message.
					If RadioButton1.Checked Then pre.Document = Item_1 _
					Else If RadioButton2.Checked Then pre.Document = Item_2 _
					Else If RadioButton3.Checked Then pre.Document = Item_3 _
					Else If RadioButton4.Checked Then pre.Document = Item_4 _
					Else If RadioButton5.Checked Then pre.Document = Item_5 _
					Else If RadioButton6.Checked Then pre.Document = Item_6 _
					Else If RadioButton7.Checked Then pre.Document = Item_7 _
					Else If RadioButton8.Checked Then pre.Document = Item_8 _
					Else If RadioButton9.Checked Then pre.Document = Item_9 _
					Else If RadioButton10.Checked Then pre.Document = Item_10
					' ShowDialog raises PrintPage, which draws a new random sheet every time the
					' preview is shown.
					' Under Mono the preview prints through its own controller only when the document
					' has none, or one other than the status dialog that a Stampa leaves, and it leaves
					' its own one behind. So the document goes into the preview with none and gets its
					' own one back after it.
					Dim controllo As PrintController = pre.Document.PrintController
					' The controller is taken off before the preview and put back after it.
					pre.Document.PrintController = Nothing
					pre.ShowDialog()
					pre.Document.PrintController = controllo

				Catch ex As Exception
					' Any exception during preview, including the case with no radio button
					' checked, ends up in this printer message.
					MessageBox.Show("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
				End Try

			' Printing goes through a print dialog so the user can choose a printer.
			Case 3  'click su stampa
				Dim prin As New PrintDialog()

				' The document is chosen by the same radio-button order as in the preview.
				If RadioButton1.Checked Then prin.Document = Item_1 _
				Else If RadioButton2.Checked Then prin.Document = Item_2 _
				Else If RadioButton3.Checked Then prin.Document = Item_3 _
				Else If RadioButton4.Checked Then prin.Document = Item_4 _
				Else If RadioButton5.Checked Then prin.Document = Item_5 _
				Else If RadioButton6.Checked Then prin.Document = Item_6 _
				Else If RadioButton7.Checked Then prin.Document = Item_7 _
				Else If RadioButton8.Checked Then prin.Document = Item_8 _
				Else If RadioButton9.Checked Then prin.Document = Item_9 _
				Else If RadioButton10.Checked Then prin.Document = Item_10
				' Only OK prints; Print raises PrintPage again, so the paper gets a new random
				' sheet, not the one shown on screen or in the preview.
				If prin.ShowDialog() = DialogResult.OK Then
					' Print the document.

					prin.Document.Print()
				End If
			Case 5 ' Per Font
				With Me.FontDialog1
					' The dialog result is not checked; after Cancel, .Font still holds the
					' dialog's last font, so MyFont and RTB keep or take that font.
					.ShowDialog()
					MyFont = .Font
					Me.RTB.Font = .Font
				End With
		End Select

	End Sub
End Class
