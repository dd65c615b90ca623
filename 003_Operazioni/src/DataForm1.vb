Imports System.Data.OleDb
Imports System.Drawing.Printing


Partial Public Class DataForm1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' pdoc prints the worksheet; pris prints the answers.
    ''' </summary>
    Private WithEvents pdoc As New PrintDocument
    Private WithEvents pris As New PrintDocument
    Private livello As Integer
    Private RisultStr As String

    ''' <summary>
    ''' Answer text for each sheet, indexed by NumSchede.
    ''' </summary>
    Private undo() As String = New String(50) {}

    ''' <summary>
    ''' Windows Forms and its common dialogs need a single-threaded apartment.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New DataForm1)
    End Sub

    ' Tasto Annulla delle modifiche
    Private segno() As String = {"+", "-", "x", ":"}
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Cancella le modifiche correnti.
        Me.BindingContext(Me.objopeSet, "OpeAlunni").CancelCurrentEdit()

        ' come cambiare la posizione corrente nella directory e come aggiornare la label che mostra la posizione
        objopeSet_PositionChanged()

    End Sub

    ' Tasto elimina
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' RemoveAt needs a current row, so an empty table is skipped.
        If Me.BindingContext(Me.objopeSet, "OpeAlunni").Count > 0 Then

            ' Rimuovi il ricordo bean dietro il dato da rimuovere dalla directory
            Me.BindingContext(Me.objopeSet, "OpeAlunni").RemoveAt(Me.BindingContext(Me.objopeSet, "OpeAlunni").Position)

            ' come cambiare la posizione corrente nella directory e come aggiornare la label che mostra la posizione
            objopeSet_PositionChanged()
        End If

    End Sub

    ' Pulsante + (add)
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            ' mettendo fine alla modifica , il beandaggio manda l'updating
            Me.BindingContext(Me.objopeSet, "OpeAlunni").EndCurrentEdit()

            ' Aggiungi il nuovo ricordo bean
            Me.BindingContext(Me.objopeSet, "OpeAlunni").AddNew()

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

        ' How to change the current directory location & update the location label
        objopeSet_PositionChanged()

    End Sub

    ' Update button
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            UpdateDataSet()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' How to change the current directory location & update the location label
        objopeSet_PositionChanged()

    End Sub

    Private Sub btnNavFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavFirst.Click

        ' metti la posizione corrente all'inizio
        Me.BindingContext(Me.objopeSet, "OpeAlunni").Position = 0

        ' How to change the current directory location & update the location label
        objopeSet_PositionChanged()

    End Sub

    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click

        'Metti la posizione corrente ala fine
        Me.BindingContext(Me.objopeSet, "OpeAlunni").Position = Me.objopeSet.Tables("OpeAlunni").Rows.Count - 1

        ' How to change the current directory location & update the location label
        objopeSet_PositionChanged()

    End Sub

    Private Sub btnNavPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavPrev.Click

        ' Muovi la posizione corrente un indietro
        Me.BindingContext(Me.objopeSet, "OpeAlunni").Position = Me.BindingContext(Me.objopeSet, "OpeAlunni").Position - 1

        ' How to change the current directory location & update the location label
        objopeSet_PositionChanged()

    End Sub

    Private Sub btnNavNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavNext.Click

        ' Muovi di un avanti
        Me.BindingContext(Me.objopeSet, "OpeAlunni").Position = Me.BindingContext(Me.objopeSet, "OpeAlunni").Position + 1

        ' How to change the current directory location & update the location label
        objopeSet_PositionChanged()

    End Sub

    Private Sub objopeSet_PositionChanged()

        ' How to update a label informing the user of the record pointer position within a directory.
        ' How to dsplay the record pountera position within a directory

        Me.lblNavLocation.Text = (Me.BindingContext(Me.objopeSet, "OpeAlunni").Position + 1).ToString + " di  " + Me.BindingContext(Me.objopeSet, "OpeAlunni").Count.ToString()

    End Sub

    Private Sub btnCancelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Rimanda tutti tutti i dati
        objopeSet.RejectChanges()

    End Sub



    ' How to update dataset back to the database
    Public Sub UpdateDataSet()

        ' Take the DataSet and send it to the UpdateDataSource method given the ability to update the database based on the new changes.
        Dim myChangedOpeSet As New opeSet

        ' Commits any edit still pending in the bound controls, otherwise GetChanges would miss
        ' it.
        Me.BindingContext(Me.objopeSet, "OpeAlunni").EndCurrentEdit()

        ' Obtain the DataSets that contains the changes and pass it to the UpdateDataSource method.
        myChangedOpeSet = CType(objopeSet.GetChanges(), opeSet)

        ' GetChanges returns Nothing when no rows changed, and then nothing is sent.
        If Not myChangedOpeSet Is Nothing Then

            ' This call sends off the changes to be made to the database
            Try
                UpdateDataSource(myChangedOpeSet)

                ' Merge the updates from the original dataset including the new identity values
                ' from the back end. This can be removed it you are using a disconnected app model
                ' were the DataSet is refreshed from the database on a regular basis.            
                objopeSet.Merge(myChangedOpeSet)
                ' Marks every row unchanged, so the next GetChanges does not send the same rows
                ' again.
                objopeSet.AcceptChanges()

            Catch updateException As Exception
                ' In this demo just throw the exception again
                Throw updateException

            End Try

        End If

    End Sub

    ' Vengono caricati i dati in un dataset
    Public Sub LoadDataSet()

        ' Instantiate a new DataSet
        Dim myNewDataSet As New opeSet

        ' Populate the table(s)
        Try
            ' Loading into a new dataset first leaves the current data untouched if the fill
            ' fails.
            FillDataSet(myNewDataSet)
        Catch fillException As Exception
            Throw fillException

        End Try

        ' Clear the existing dataset and merge the changes effectively refreshing it
        ' Doin it this way maintains any bindings control have to the dataset
        Try

            ' Clear followed by Merge keeps the controls bound to objopeSet, which a new instance
            ' would not.
            objopeSet.Clear()
            objopeSet.Merge(myNewDataSet)

        Catch mergeException As Exception
            Throw mergeException

        End Try

    End Sub


    ' Update the data source
    Public Sub UpdateDataSource(ByVal ChangedRows As opeSet)

        ' Check for changed rows and save it if there any to be saved
        Try
            If Not ChangedRows Is Nothing Then

                ' Invoke the Update method on the Adapter.
                OleDbConnection1.Open()
                OleDbDataAdapter1.Update(ChangedRows)
            End If

        Catch updateException As Exception
            Throw updateException

        Finally
            ' Close the connection
            OleDbConnection1.Close()

        End Try

    End Sub


    ' Load the dataset with data
    Public Sub FillDataSet(ByVal dataSet As opeSet)

        ' Load the Dataset
        dataSet.EnforceConstraints = False
        Try
            ' Fill leaves an explicitly opened connection open, so the Finally must close it.
            OleDbConnection1.Open()
            Me.OleDbDataAdapter1.Fill(dataSet)

        Catch readException As Exception
            Throw readException

        Finally
            ' Runs even when the fill fails. Turning constraints back on can raise
            ' ConstraintException if the loaded rows break them, so the connection is closed first.

            ' Close the connection
            OleDbConnection1.Close()
            dataSet.EnforceConstraints = True

        End Try

    End Sub


#Region "Operazioni e variabili per creazione delle operazini matematiche"

    Private NumOpe As Integer = 5
    ''' <summary>
    ''' Shared by the on-screen text and both print documents; the font dialog changes all three.
    ''' </summary>
    Private MyFont As New Font("Arial", 12)
    ''' <summary>
    ''' Marks the (first, second) pairs already used so a block does not repeat a problem. MyPage
    ''' clears it at the start of each operation block. Generators that use it must keep both
    ''' operands within 0 to 99.
    ''' </summary>
    Private Daidifferent(99, 99) As Integer
    Private NumSchede As Integer
    Private stampato(50) As Boolean
    Private aperto As Boolean
    Private Intesta(50) As String


    ''' <summary>
    ''' Builds the answer line for one problem and appends it to undo(nump), so each sheet keeps its
    ''' own answer key. xs picks the operation: 0 addition, 1 subtraction, 2 multiplication, 3
    ''' division. The heading for an operation is added only when i = 1, so problems must be
    ''' numbered from 1.
    ''' </summary>
    Private Sub risultato(ByVal nump As Integer, ByVal i As Integer, ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal xs As Integer)

        RisultStr = ""

        'lo creo tutto nel caso che poi serve altrimeti ci vuole dopo
        Dim inv As Double
        Dim resto, resto1, resto2 As Double
        Dim decim As Integer


        Select Case xs

            Case 0 'addizioni

                If i = 1 Then RisultStr &= "Risultati delle addizioni " & vbCrLf


                ' Levels 6 and 10 sum three addends; at every other level c is ignored.
                Select Case livello

                    Case 6, 10
                        RisultStr &= "(" & i.ToString & ") " & (a + b + c).ToString & "  "
                    Case Else
                        RisultStr &= "(" & i.ToString & ") " & (a + b).ToString & "  "
                End Select


            Case 1 'sottrazioni

                If i = 1 Then RisultStr &= vbCrLf & "Risultati delle sottrazioni " & vbCrLf

                ' The "0.###" format trims the binary noise of decimal differences. For example,
                ' 5.3 - 2.1 shows as 3.2 rather than a long fraction.
                RisultStr &= "(" & i.ToString & ") " & Format$((a - b), "0.###").ToString & "  "

            Case 2 'moltiplicazioni

                If i = 1 Then RisultStr &= vbCrLf & "Risultati delle moltiplicazioni " & vbCrLf

                RisultStr &= "(" & i.ToString & ") " & (a * b).ToString & "  "

            Case 3 'divisioni
                Select Case livello

                    Case 0, 1, 2, 3, 4, 5 'massima precisione

                        If i = 1 Then RisultStr &= vbCrLf & "Risultati delle divisioni " & vbCrLf

                        ' Levels 0 to 5 show a whole quotient and a remainder. For example, a = 17
                        ' and b = 5 give "(i) 3  R= 2". Every division generator keeps b at 1 or
                        ' more, so the division never sees zero.
                        resto = a Mod b
                        RisultStr &= "(" & i.ToString & ") " & Int(a / b).ToString & "  R= " & resto & " "

                    ' Level 6 divides by 10, 100, 1000 or 10000, so up to four decimals are shown.
                    ' For example, 815 : 100 gives 8.15.
                    Case 6 '0.000

                        resto1 = a / b

                        If i = 1 Then RisultStr &= vbCrLf & "Risultati delle divisioni " & vbCrLf

                        RisultStr &= "(" & i.ToString & ") " & Format$((resto1), "0.####").ToString & " "

                    Case 7 To 10 '0.00

                        resto2 = a / b

                        If i = 1 Then RisultStr &= vbCrLf & "Risultati delle divisioni " & vbCrLf

                        RisultStr &= "(" & i.ToString & ") " & Format$((resto2), "0.##").ToString & " "

                End Select
        End Select

        'agg risultato
        undo(nump) &= RisultStr

    End Sub

    Public Function Addizione(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Integer, ByVal b As Integer, ByVal c As Integer) As String

        'variabili di uso comune
        Dim p, s As Integer
        Dim r As Integer

        Select Case (livello)

            Case 1

                Do
                    ' CInt(Rnd() * 9) gives 0 to 9, with 0 and 9 half as likely as the others.
                    ' Level 1 has only 100 pairs, and NumOpe is at most 20, so the retry loop
                    ' ends.
                    p = CInt(Rnd() * 9)
                    s = CInt(Rnd() * 9)
                    'non verr usata la stessa combinazione
                Loop While Daidifferent(p, s) <> 0
                Daidifferent(p, s) = 1
                'stampa
            Case 2
                Do
                    ' Level 2 uses a first addend of 10 to 19 and a second of 0 to 9.
                    p = CInt(Rnd() * 9) + 10
                    s = CInt(Rnd() * 9)
                    'non verr usata la stessa combinazione
                Loop While Daidifferent(p, s) <> 0
                Daidifferent(p, s) = 1
                'stampa
            Case 3
                Dim a1, b1, a2, b2 As Integer
                Do
                    a1 = CInt(Rnd() * 9) + 1
                    b1 = CInt(Rnd() * 9) + 1
                Loop While a1 + b1 >= 10 'non deve superare dieci
                Do
                    a2 = CInt(Rnd() * 9) + 1
                    b2 = CInt(Rnd() * 9) + 1
                Loop While a2 + b2 >= 10
                'numeri dello 11 al 99 senza riporto neanche sulle decine
                p = a1 * 10 + a2
                s = b1 * 10 + b2
                'stampa
            Case 4
                Dim a1, b1, a2, b2 As Integer
                Do
                    a1 = CInt(Rnd() * 9) + 1
                    a2 = CInt(Rnd() * 9) + 1
                Loop While a1 + a2 >= 9 'non deve superare dieci

                b1 = CInt(Rnd() * 9) + 1
                b2 = CInt(Rnd() * 9) + 1
                '111 con riporto questo non potrà essere superiore al 20
                p = a1 * 10 + b1
                s = a2 * 10 + b2
                'stampa
            Case Else

                ' These values run from 0 to a. r is printed only at level 6.
                p = CInt(Rnd() * a)
                s = CInt(Rnd() * a)
                r = CInt(Rnd() * a)

        End Select

        risultato(NumP, i, p, s, r, 0)

        'preparo la stampa
        If i.ToString.Length = 2 Then
            If livello = 6 Then
                MiaStringa &= i.ToString & ")  " & p.ToString & "   +   " & s.ToString & "   +   " & r.ToString & "  =" & vbCrLf
            Else
                MiaStringa &= i.ToString & ")  " & p.ToString & "   +   " & s.ToString & "  =" & vbCrLf
            End If
        Else
            If livello = 6 Then
                MiaStringa &= "  " & i.ToString & ")  " & p.ToString & "   +   " & s.ToString & "   +   " & r.ToString & "  =" & vbCrLf
            Else
                MiaStringa &= "  " & i.ToString & ")  " & p.ToString & "   +   " & s.ToString & "  =" & vbCrLf
            End If

        End If
        MiaStringa &= vbCrLf
        ' Each generator appends to the shared MiaStringa and returns the whole sheet so far.
        ' MyPage ignores the return value.
        Return MiaStringa

    End Function

    Public Function Addecimale(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Integer, ByVal b As Integer, ByVal c As Integer) As String

        'variabili di uso comune
        Dim p, s, g As Double
        Dim p1, s1, p2, s2 As Integer


        Select Case (livello)
            Case 7
                'numeri dello 11 al 99 senza riporto in tutto
                Do
                    p1 = CInt(Rnd() * 9) + 1
                    s1 = CInt(Rnd() * 9) + 1
                Loop While p1 + s1 >= 10 'non deve superare dieci
                Do
                    p2 = CInt(Rnd() * 9) + 1
                    s2 = CInt(Rnd() * 9) + 1
                Loop While p2 + s2 >= 10
                ' One whole digit and one tenth, with no carry in either place. For example, 3.2 +
                ' 4.5 = 7.7.
                p = p1 + p2 / 10
                s = s1 + s2 / 10
                'stampa
            Case 8
                Do
                    ' Values from 0.0 to 9.9. The Double indices are rounded to Integer, so the
                    ' repeat check compares the rounded values.
                    p = (CInt(Rnd() * 99)) / 10
                    s = (CInt(Rnd() * 99)) / 10
                    'non verr usata la stessa combinazione
                Loop While Daidifferent(p, s) <> 0
                Daidifferent(p, s) = 1
                'stampa
            Case 9
                Dim vde As Integer
                ' 1, 2 or 3 decimal places, the same for both addends. For example, 537 with vde =
                ' 2 gives 5.37.
                vde = CInt(Rnd() * 2) + 1
                p = (CInt(Rnd() * a)) / (10 ^ vde)
                s = (CInt(Rnd() * a)) / (10 ^ vde)
                'stampa
            Case 10
                Dim gf(2) As Integer
                Dim iu As Integer
                For iu = 0 To 2
                    ' Each addend gets 1 to 3 decimal places of its own. Only levels 10 prints the
                    ' third addend.
                    gf(iu) = CInt(Rnd() * 2) + 1
                Next
                p = (CInt(Rnd() * a)) / (10 ^ gf(0))
                s = (CInt(Rnd() * a)) / (10 ^ gf(1))
                g = (CInt(Rnd() * a)) / (10 ^ gf(2))
                'a seconda dell'operazione stampa
        End Select
        risultato(NumP, i, p, s, g, 0)

        If i.ToString.Length = 2 Then
            If livello = 10 Then
                MiaStringa &= i.ToString & ")  " & p.ToString & "   +   " & s.ToString & "   +   " & g.ToString & "  =" & vbCrLf
            Else
                MiaStringa &= i.ToString & ")  " & p.ToString & "   +   " & s.ToString & "  =" & vbCrLf
            End If
        Else
            If livello = 10 Then
                MiaStringa &= "  " & i.ToString & ")  " & p.ToString & "   +   " & s.ToString & "   +   " & g.ToString & "  =" & vbCrLf
            Else
                MiaStringa &= "  " & i.ToString & ")  " & p.ToString & "   +   " & s.ToString & "  =" & vbCrLf
            End If
        End If

        MiaStringa &= vbCrLf


        Return MiaStringa

    End Function


    Public Function MoltiDecimale(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Integer, ByVal b As Integer, ByVal c As Integer) As String

        'variabili di uso comune
        Dim p, s As Double


        Select Case (livello)

            Case 7
                p = (CInt(Rnd() * a)) / 10
                s = (CInt(Rnd() * b)) / 10
            Case 8
                Dim bc As Integer
                ' bc is 0 to 2, and the second factor is scaled by 10 ^ (bc - 1). So bc = 0
                ' multiplies it by 10, and bc = 2 gives it one decimal.
                bc = CInt(Rnd() * 2)
                p = (CInt(Rnd() * a)) / (10 ^ bc)
                s = (CInt(Rnd() * b)) / (10 ^ (bc - 1))
            Case 9
                Dim gf(1) As Integer
                Dim iu As Integer
                For iu = 0 To 1
                    ' 0 to 2 decimal places for each factor, chosen independently.
                    gf(iu) = CInt(Rnd() * 2)
                Next
                p = (CInt(Rnd() * a)) / (10 ^ gf(0))
                s = (CInt(Rnd() * b)) / (10 ^ gf(1))
            Case 10
                Dim gf(1) As Integer
                Dim iu As Integer
                For iu = 0 To 1
                    ' 1 to 3 decimal places for each factor.
                    gf(iu) = CInt(Rnd() * 2) + 1
                Next
                p = (CInt(Rnd() * a)) / (10 ^ gf(0))
                s = (CInt(Rnd() * b)) / (10 ^ gf(1))
        End Select
        risultato(NumP, i, p, s, 0, 2)

        If i.ToString.Length = 2 Then
            MiaStringa &= i.ToString & ")  " & p.ToString & "   x   " & s.ToString & "  =" & vbCrLf
        Else
            MiaStringa &= "  " & i.ToString & ")  " & p.ToString & "   x   " & s.ToString & "  =" & vbCrLf
        End If
        MiaStringa &= vbCrLf

        Return MiaStringa

    End Function

    Public Function Moltiplicazione(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Integer, ByVal b As Integer, ByVal c As Integer) As String

        'variabili di uso comune
        Dim p, s As Integer

        Select Case (livello)

            Case Is < 6
                ' Only the small ranges use the repeat check, keeping the indices within the
                ' bounds of Daidifferent. Wider ranges draw freely and may repeat.
                If a < 99 Then
                    Do
                        p = CInt(Rnd() * a)
                        s = CInt(Rnd() * b)
                        'non verr usata la stessa combinazione
                    Loop While Daidifferent(p, s) <> 0
                    Daidifferent(p, s) = 1
                Else
                    p = CInt(Rnd() * a)
                    s = CInt(Rnd() * b)
                End If
            Case 6
                Dim gf As Integer
                ' Level 6 multiplies by 10, 100 or 1000.
                gf = CInt(Rnd() * 2) + 1
                p = CInt(Rnd() * a)
                s = CInt(10 ^ gf)
        End Select
        risultato(NumP, i, p, s, 0, 2)

        If i.ToString.Length = 2 Then
            MiaStringa &= i.ToString & ")  " & p.ToString & "   x   " & s.ToString & "  =" & vbCrLf
        Else
            MiaStringa &= "  " & i.ToString & ")  " & p.ToString & "   x   " & s.ToString & "  =" & vbCrLf
        End If
        MiaStringa &= vbCrLf


        Return MiaStringa

    End Function


    Public Function Sottrazione(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Integer, ByVal b As Integer, ByVal c As Integer) As String

        'variabili di uso comune
        Dim p, s, cj As Integer
        Dim p1, s1, p2, s2 As Integer


        Select Case (livello)

            Case 1
                Do
                    p = CInt(Rnd() * a) '9
                    s = CInt(Rnd() * b) '9
                    'non verr usata la stessa combinazione
                Loop While Daidifferent(p, s) <> 0
                Daidifferent(p, s) = 1
                ' The swap keeps the minuend at least as large as the subtrahend, so results are
                ' never negative.
                If s > p Then
                    cj = p
                    p = s
                    s = cj
                End If

            Case 2
                Do
                    ' Level 2 uses a minuend of 10 to 20 and a subtrahend of 0 to 9.
                    p = CInt(Rnd() * a) + 10
                    s = CInt(Rnd() * b) '99
                    'non verr usata la stessa combinazione
                Loop While Daidifferent(p, s) <> 0
                Daidifferent(p, s) = 1
                If s > p Then
                    cj = p
                    p = s
                    s = cj
                End If
            Case 3
                Do
                    p1 = CInt(Rnd() * 8) + 1

                    s1 = CInt(Rnd() * 8) + 1
                    'non deve essere superiore il minuendo al minore
                Loop While p1 < s1

                Do
                    p2 = CInt(Rnd() * 8) + 1
                    s2 = CInt(Rnd() * 9)
                Loop While p2 < s2
                'numeri dello 11 al 99 senza riporto neanche sulle decine
                p = p1 * 10 + p2
                s = s1 * 10 + s2
                'stampa
            Case 4


                Do
                    Do
                        p1 = CInt(Rnd() * 8) + 1

                        s1 = CInt(Rnd() * 8) + 1
                        'non deve essere superiore il minuendo al minore
                    Loop While p1 < s1

                    p2 = CInt(Rnd() * 8) + 1
                    s2 = CInt(Rnd() * 9)
                    p = p1 * 10 + p2
                    s = s1 * 10 + s2
                Loop While p < s

            Case Else

                p = CInt(Rnd() * a)
                s = CInt(Rnd() * b)
                'la seguente istruzione serve a fare quella pi grande di quella prima
                If s > p Then
                    cj = p
                    p = s
                    s = cj
                End If

        End Select


        risultato(NumP, i, p, s, 0, 1)

        If i.ToString.Length = 2 Then
            MiaStringa &= i.ToString & ")  " & p.ToString & "   -   " & s.ToString & "  =" & vbCrLf
        Else
            MiaStringa &= "  " & i.ToString & ")  " & p.ToString & "   -   " & s.ToString & "  =" & vbCrLf
        End If
        MiaStringa &= vbCrLf


        Return MiaStringa

    End Function

    Public Function SottDecimale(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Double, ByVal b As Double, ByVal c As Integer) As String

        'variabili di uso comune
        Dim p, s, cj As Double
        Dim p1, s1, p2, s2 As Integer


        Select Case (livello)
            Case 7
                'numeri dello 11 al 99 senza riporto in tutto
                Do
                    p1 = CInt(Rnd() * 8) + 1

                    s1 = CInt(Rnd() * 8) + 1
                    'non deve essere superiore il minuendo al minore
                Loop While p1 < s1

                Do
                    p2 = CInt(Rnd() * 8) + 1
                    s2 = CInt(Rnd() * 9)
                Loop While p2 < s2
                ' Same digit rule as whole-number level 3, on one whole digit and one tenth. For
                ' example, 7.4 - 5.2.
                p = p1 + p2 / 10
                s = s1 + s2 / 10
                'la seguente istruzione serve a fare minuendo pi grande del sottraendo
                If s > p Then
                    cj = p
                    p = s
                    s = cj
                End If
            Case 8
                p = CInt(Rnd() * a) / 10
                s = CInt(Rnd() * b) / 10
                'la seguente istruzione serve a fare minuendo pi grande del sottraendo
                If s > p Then
                    cj = p
                    p = s
                    s = cj
                End If
            Case 9
                Dim vde As Integer
                ' Both numbers get the same 1, 2 or 3 decimal places.
                vde = CInt(Rnd() * 2) + 1
                p = CInt(Rnd() * a) / (10 ^ vde)
                s = CInt(Rnd() * a) / (10 ^ vde)
                'la seguente istruzione serve a fare minuendo pi grande del sottraendo
                If s > p Then
                    cj = p
                    p = s
                    s = cj
                End If
            Case 10
                Dim gf(1) As Integer
                Dim iu As Integer
                For iu = 0 To 1
                    ' Each number gets 1 or 2... 1 to 3 decimal places on its own, so minuend and
                    ' subtrahend can differ in length.
                    gf(iu) = CInt(Rnd() * 2) + 1
                Next
                p = CInt(Rnd() * a) / (10 ^ gf(0))
                s = CInt(Rnd() * a) / (10 ^ gf(1))
                'la seguente istruzione serve a fare minuendo pi grande del sottraendo
                If s > p Then
                    cj = p
                    p = s
                    s = cj
                End If
        End Select
        risultato(NumP, i, p, s, 0, 1)

        If i.ToString.Length = 2 Then
            MiaStringa &= i.ToString & ")  " & p.ToString & "   -   " & s.ToString & "  =" & vbCrLf
        Else
            MiaStringa &= "  " & i.ToString & ")  " & p.ToString & "   -   " & s.ToString & "  =" & vbCrLf
        End If
        MiaStringa &= vbCrLf


        Return MiaStringa

    End Function

    Public Function Divisione(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Double, ByVal b As Double, ByVal c As Double) As String

        'variabili di uso comune
        Dim p, s, cj As Integer
        Dim gr As Integer

        Select Case (livello)

            Case 1
                Do
                    ' p = gr * (k + 1), with gr from 1 to 6 and k from 0 to 4. The division is
                    ' always exact and the quotient runs from 1 to 5. For example, gr = 4 and k =
                    ' 2 give 12 : 4 = 3.
                    gr = CInt(Rnd() * 5) + 1
                    p = (CInt(Rnd() * 4) * gr) + gr
                    s = gr
                Loop While Daidifferent(p, s) <> 0
                Daidifferent(p, s) = 1

            Case 0, 2 To 5
                If a < 99 Then
                    Do
                        ' The +6 and +1 keep the dividend at 6 or more and the divisor at 1 or
                        ' more.
                        p = CInt(Rnd() * a) + 6
                        s = CInt(Rnd() * b) + 1
                        'non verr usata la stessa combinazione
                    Loop While Daidifferent(p, s) <> 0
                    Daidifferent(p, s) = 1
                Else
                    p = CInt(Rnd() * a) + 1
                    s = CInt(Rnd() * b) + 1
                    'la seguente istruzione serve a fare minuendo pi grande del sottraendo
                    If s > p Then
                        cj = p
                        p = s
                        s = cj
                    End If
                End If
            Case 6
                Dim gf
                p = CInt(Rnd() * a) + 800
                ' gf is 1 to 4, so the divisor is 10, 100, 1000 or 10000 and the dividend is 800
                ' or more.
                gf = CInt(Rnd() * 3) + 1
                s = 10 ^ gf

        End Select
        risultato(NumP, i, p, s, 0, 3)

        'stampa
        If livello = 1 Or livello > 5 Then
            If i.ToString.Length = 2 Then
                MiaStringa &= i.ToString & ")  " & p.ToString & "   :   " & s.ToString & "  =" & vbCrLf
            Else
                MiaStringa &= "  " & i.ToString & ")  " & p.ToString & "   :   " & s.ToString & "  =" & vbCrLf
            End If
        Else
            If i.ToString.Length = 2 Then
                MiaStringa &= i.ToString & ")  " & p.ToString & "   :   " & s.ToString & "  =" & "            R=" & vbCrLf
            Else
                MiaStringa &= "  " & i.ToString & ")  " & p.ToString & "   :   " & s.ToString & "  =" & "            R=" & vbCrLf
            End If
        End If
        MiaStringa &= vbCrLf


        Return MiaStringa

    End Function

    Public Function DiviDecimale(ByVal NumP As Integer, ByVal i As Integer, ByVal a As Double, ByVal b As Double, ByVal c As Double) As String

        'variabili di uso comune
        Dim p, s As Double

        Select Case (livello)

            Case 7
                ' The offsets keep the divisor at 1, 10 or 70 or more, and the dividend well above
                ' it.
                p = CInt(Rnd() * a) + 100
                s = CInt(Rnd() * b) + 1
            Case 8
                p = CInt(Rnd() * a) + 800
                s = CInt(Rnd() * b) + 10
            Case Else
                p = CInt(Rnd() * a) + 800
                s = CInt(Rnd() * b) + 70
        End Select

        risultato(NumP, i, p, s, 0, 3)

        'stampa
        If i.ToString.Length = 2 Then
            MiaStringa &= i.ToString & ")  " & p.ToString & "   :   " & s.ToString & "  =" & vbCrLf
        Else
            MiaStringa &= "  " & i.ToString & ")  " & p.ToString & "   :   " & s.ToString & "  =" & vbCrLf
        End If
        MiaStringa &= vbCrLf

        Return MiaStringa

    End Function

#End Region


    Private Sub MyPage(ByVal N As Integer)

        Dim Nec As Integer
        Dim i, j As Integer

        ' NumSchede has to grow before Intestazione runs, because Intestazione stores the header
        ' in Intesta(NumSchede). Sheets are numbered from 1, and undo, stampato and Intesta hold
        ' indices up to 50 at first and grow past them with the sheets.
        NumSchede += 1
        If NumSchede > UBound(stampato) Then
            ReDim Preserve undo(NumSchede)
            ReDim Preserve stampato(NumSchede)
            ReDim Preserve Intesta(NumSchede)
        End If
        RisultStr = RisultStr & vbCrLf & vbCrLf & Intestazione() & vbCrLf & vbCrLf
        MiaStringa = Intestazione() & vbCrLf & vbCrLf

        Randomize()

        ' The blocks always come in the order of segno: addition, subtraction, multiplication,
        ' division. Each block is added only when its checkbox is ticked.
        For Nec = 0 To UBound(segno)
            'azzera la matrice
            For i = 0 To 99
                For j = 0 To 99
                    Daidifferent(i, j) = 0
                Next
            Next

            If Nec = 0 And Addin.Checked Then

                MiaStringa &= "ADDIZIONI" & vbCrLf & vbCrLf

                ' N is the chosen level. The generators branch on livello again, so both must hold
                ' the same value, as they do when called with livello.
                Select Case N 'seleziona scheda

                    Case 1
                        For i = 1 To NumOpe
                            Addizione(NumSchede, i, 20, 9, 0)
                        Next
                    Case 2
                        For i = 1 To NumOpe
                            Addizione(NumSchede, i, 10, 10, 0)
                        Next
                    Case 3
                        For i = 1 To NumOpe
                            Addizione(NumSchede, i, 100, 100, 0)
                        Next
                    Case 4
                        For i = 1 To NumOpe
                            Addizione(NumSchede, i, 1000, 1000, 0)
                        Next
                    Case 5
                        For i = 1 To NumOpe
                            Addizione(NumSchede, i, 1000, 1000, 1000)
                        Next
                    Case 6 'quelle con 3 addendi
                        For i = 1 To NumOpe
                            Addizione(NumSchede, i, 1000, 1000, 1000)
                        Next
                    Case 7
                        For i = 1 To NumOpe
                            Addecimale(NumSchede, i, 1000, 1000, 1000)
                        Next
                    Case 8
                        For i = 1 To NumOpe
                            Addecimale(NumSchede, i, 1000, 1000, 1000)
                        Next
                    Case 9
                        For i = 1 To NumOpe
                            Addecimale(NumSchede, i, 1000, 1000, 1000)
                        Next
                    Case 10
                        For i = 1 To NumOpe
                            Addecimale(NumSchede, i, 1000, 1000, 1000)
                        Next
                    Case Else
                        For i = 1 To NumOpe
                            Addizione(NumSchede, i, 100, 100, 100)
                        Next
                End Select

            ElseIf Nec = 1 And Sottrai.Checked Then

                MiaStringa &= "SOTTRAZIONI" & vbCrLf & vbCrLf

                Select Case N

                    Case 1

                        For i = 1 To NumOpe
                            Sottrazione(NumSchede, i, 9, 9, 0)
                        Next
                    Case 2
                        For i = 1 To NumOpe
                            Sottrazione(NumSchede, i, 10, 9, 0)
                        Next
                    Case 3
                        For i = 1 To NumOpe
                            Sottrazione(NumSchede, i, 99, 20, 0)
                        Next
                    Case 4
                        For i = 1 To NumOpe
                            Sottrazione(NumSchede, i, 100, 100, 0)
                        Next
                    Case 5
                        For i = 1 To NumOpe
                            Sottrazione(NumSchede, i, 1000, 1000, 0)
                        Next
                    Case 6
                        For i = 1 To NumOpe
                            Sottrazione(NumSchede, i, 10000, 10000, 0)
                        Next
                    Case 7
                        For i = 1 To NumOpe
                            SottDecimale(NumSchede, i, 10000.0, 10000.0, 0)
                        Next
                    Case 8
                        For i = 1 To NumOpe
                            SottDecimale(NumSchede, i, 1000.0, 1000.0, 0)
                        Next
                    Case 9
                        For i = 1 To NumOpe
                            SottDecimale(NumSchede, i, 1000.0, 1000.0, 0)
                        Next
                    Case 10
                        For i = 1 To NumOpe
                            SottDecimale(NumSchede, i, 1000.0, 1000.0, 0)
                        Next
                    Case Else
                        For i = 1 To NumOpe
                            'diversa dalle precedenti finch lascio con valori 100 100
                            Sottrazione(NumSchede, i, 10000, 1009, 0)
                        Next
                End Select

            ElseIf Nec = 2 And Molti.Checked Then

                MiaStringa &= "MOLTIPLICAZIONI" & vbCrLf & vbCrLf
                'i valori 1 5  ; 10    ; 10    corrispondono ;10 10 ; 100 10 ; 100 20; 100 100; 1000 100  a queste tabelline

                Dim sceltaMolti As Integer = CInt(Rnd() * 3)
                ' scelgo se prima o seconda poi nel
                Select Case N

                    Case 1
                        For i = 1 To NumOpe
                            Moltiplicazione(NumSchede, i, 10, 5, 0)
                        Next
                    Case 2
                        For i = 1 To NumOpe
                            Moltiplicazione(NumSchede, i, 10, 10, 0)
                        Next
                    Case 3
                        For i = 1 To NumOpe
                            Moltiplicazione(NumSchede, i, 100, 10, 0)
                        Next
                    Case 4
                        For i = 1 To NumOpe
                            Moltiplicazione(NumSchede, i, 100, 20, 0)
                        Next
                    Case 5
                        For i = 1 To NumOpe
                            Moltiplicazione(NumSchede, i, 100, 100, 0)
                        Next
                    Case 6
                        For i = 1 To NumOpe
                            Moltiplicazione(NumSchede, i, 1000, 100, 0)
                        Next
                    Case 7
                        For i = 1 To NumOpe
                            MoltiDecimale(NumSchede, i, 90, 90, 0)
                        Next
                    Case 8
                        For i = 1 To NumOpe
                            MoltiDecimale(NumSchede, i, 900, 90, 0)
                        Next
                    Case 9
                        For i = 1 To NumOpe
                            MoltiDecimale(NumSchede, i, 9000, 90, 0)
                        Next
                    Case 10
                        For i = 1 To NumOpe
                            MoltiDecimale(NumSchede, i, 9900, 90, 0)
                        Next
                    Case Else
                        For i = 1 To NumOpe
                            'diversa dalle precedenti finch lascio con sei numeri tra i due
                            Moltiplicazione(NumSchede, i, 1000, 20, 0)
                        Next

                End Select

            ElseIf Nec = 3 And Divi.Checked Then

                MiaStringa &= "DIVISIONI" & vbCrLf & vbCrLf

                Select Case N

                    Case 1
                        For i = 1 To NumOpe
                            Divisione(NumSchede, i, 10, 9, 0)
                        Next
                    Case 2
                        For i = 1 To NumOpe
                            Divisione(NumSchede, i, 20, 9, 0)
                        Next
                    Case 3
                        For i = 1 To NumOpe
                            Divisione(NumSchede, i, 50, 10, 0)
                        Next
                    Case 4
                        For i = 1 To NumOpe
                            Divisione(NumSchede, i, 100, 10, 0)
                        Next
                    Case 5
                        For i = 1 To NumOpe
                            Divisione(NumSchede, i, 1000, 99, 0)
                        Next
                    Case 6
                        For i = 1 To NumOpe
                            Divisione(NumSchede, i, 1000, 99, 0)
                        Next
                    Case 7
                        For i = 1 To NumOpe
                            DiviDecimale(NumSchede, i, 100, 20, 0)
                        Next
                    Case 8, 9, 10
                        For i = 1 To NumOpe
                            DiviDecimale(NumSchede, i, 1000, 20, 0)
                        Next

                    Case Else
                        For i = 1 To NumOpe
                            Divisione(NumSchede, i, 1000, 20, 0)
                        Next
                End Select

            End If

        Next

    End Sub

    Private Sub pdoc_PrintPage(ByVal sender As Object, ByVal e As _
   System.Drawing.Printing.PrintPageEventArgs) Handles pdoc.PrintPage

        ' Static, so the offset survives between PrintPage calls of one job. It is set back to 0
        ' after the last page, so the next preview or print starts at the top.
        Static curchar As Integer ' Indice del primo carattere della pagina corrente

        ' A job builds its sheet once, on its first page, with new problems and a new sheet number;
        ' the further pages go on with the same text from curchar.
        If curchar = 0 Then MyPage(livello)

        Dim charsFitted As Integer
        Dim linesFilled As Integer
        Dim pageSettings As PageSettings = pdoc.DefaultPageSettings
        Dim PrintAreaHeight, PrintAreaWidth, MarginLeft, MarginTop As Integer
        Dim LinesPerPage As Integer
        Dim rectPrintingArea As RectangleF
        Dim fmt As StringFormat
        Dim Y As Integer

        PrintAreaHeight = pageSettings.PaperSize.Height - pageSettings.Margins.Top - pageSettings.Margins.Bottom
        PrintAreaWidth = pageSettings.PaperSize.Width - pageSettings.Margins.Left - pageSettings.Margins.Right
        MarginLeft = pageSettings.Margins.Left
        MarginTop = pageSettings.Margins.Top

        'We must release this reference.
        pageSettings = Nothing

        ' PaperSize is given in portrait orientation, so width and height are swapped for
        ' landscape.
        If pdoc.DefaultPageSettings.Landscape Then
            Y = PrintAreaHeight
            PrintAreaHeight = PrintAreaWidth
            PrintAreaWidth = Y
        End If

        ' Calculate the number of lines per page.
        LinesPerPage = CInt(PrintAreaHeight / MyFont.Height)

        ' Calculate the PrintArea rectangle.
        rectPrintingArea = New RectangleF(MarginLeft, MarginTop, PrintAreaWidth, PrintAreaHeight)

        ' Print each line of the file until page is full
        fmt = New StringFormat(StringFormatFlags.LineLimit)

        ' Mid is 1-based, hence curchar + 1. With LineLimit only whole lines are drawn, so
        ' charsFitted matches the text that actually reached the page.
        e.Graphics.MeasureString(Mid(MiaStringa, curchar + 1), MyFont, New SizeF(PrintAreaWidth, PrintAreaHeight), fmt, charsFitted, linesFilled)
        ' Draws the string within the bounds of the page
        e.Graphics.DrawString(Mid(MiaStringa, curchar + 1), MyFont, Brushes.Black, rectPrintingArea, fmt)


        ' Remember the starting position of the next page.
        curchar += charsFitted

        If curchar < MiaStringa.Length Then
            e.HasMorePages = True

        Else
            e.HasMorePages = False
            curchar = 0
        End If


    End Sub


    Private Sub FontDialog()
        Dim fDialog As FontDialog = FontDialog1
        fDialog.ShowDialog()
        MyFont = fDialog.Font
        RTB.Font = fDialog.Font
        fDialog = Nothing
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        Dim indexClicked As Integer = ToolBar1.Buttons.IndexOf(e.Button)
        ' Evaluate which Button was clicked.
        Select Case indexClicked
            Case 1

                MiaStringa = ""
                MyPage(livello)

                'metto su rtb
                RTB.Clear()
                RTB.Text = MiaStringa

            Case 2
                Dim PreviewDlg As New PrintPreviewDialog()
                Try
                    ' Set the document to be previewed.
                    PreviewDlg.Document = pdoc
                    ' Under Mono the preview prints through its own controller only when the document
                    ' has none, or one other than the status dialog that a Stampa leaves, and it leaves
                    ' its own one behind. So the document goes into the preview with none and gets its
                    ' own one back after it.
                    Dim controllo As PrintController = PreviewDlg.Document.PrintController
                    PreviewDlg.Document.PrintController = Nothing
                    PreviewDlg.ShowDialog()
                    PreviewDlg.Document.PrintController = controllo
                    ' Marks the current sheet so its answers are included when the answers are
                    ' shown or printed.
                    stampato(NumSchede) = True
                Catch ex As Exception
                    MessageBox.Show("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try


            Case 3
                Dim Printer As New PrintDialog()

                Printer.Document = pdoc

                ' Show the printer dialog and save the users response.
                ' If the user clicked the Print button, print the document.
                ' If the user clicked the Cancel button, don't print the
                ' document.

                If Printer.ShowDialog() = DialogResult.OK Then
                    pdoc.Print()
                    stampato(NumSchede) = True
                End If

            Case 5 ' undo


                Dim dUndo As String = ""

                Dim i As Integer

                ' Lists only sheets that were previewed or printed. Every header after the first
                ' is set off by a blank line.
                For i = 1 To NumSchede
                    If stampato(i) Then
                        If i > 1 Then dUndo &= vbCrLf & vbCrLf & Intesta(i) & vbCrLf Else dUndo &= Intesta(i) & vbCrLf
                        dUndo &= undo(i)
                    End If

                Next i
                'metto su rtb
                RTB.Clear()
                RTB.Text = dUndo

            Case 6
                Dim PreviewDlg As New PrintPreviewDialog()
                Try
                    ' Set the document to be previewed.
                    PreviewDlg.Document = pris
                    ' Under Mono the preview prints through its own controller only when the document
                    ' has none, or one other than the status dialog that a Stampa leaves, and it leaves
                    ' its own one behind. So the document goes into the preview with none and gets its
                    ' own one back after it.
                    Dim controllo As PrintController = PreviewDlg.Document.PrintController
                    PreviewDlg.Document.PrintController = Nothing
                    PreviewDlg.ShowDialog()
                    PreviewDlg.Document.PrintController = controllo
                Catch ex As Exception
                    MessageBox.Show("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try


            Case 7
                Dim Printer As New PrintDialog()

                Printer.Document = pris

                ' Show the printer dialog and save the users response.
                ' If the user clicked the Print button, print the document.
                ' If the user clicked the Cancel button, don't print the
                ' document.

                If Printer.ShowDialog() = DialogResult.OK Then
                    pris.Print()
                End If

            Case 9
                ' Sets a variable to the Font dialog box.
                Dim fDialog As FontDialog = FontDialog1
                fDialog.ShowDialog()
                MyFont = fDialog.Font
                RTB.Font = fDialog.Font
                fDialog = Nothing

        End Select
    End Sub
#Region " Finestra di Editing "

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' instance a nuova fine
        Dim dlgform = New DataForm2

        ' display la  the finestra dati
        dlgform.ShowDialog(Owner)

    End Sub

    Private Sub lblNavLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNavLocation.Click

    End Sub
#End Region

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        'load data
        Try
            LoadDataSet()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' How to change the current directory location & update the location label
        objopeSet_PositionChanged()
        Button4.Image = Nothing

    End Sub

    Private Sub DataForm1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Stretches the text box across the area to the right of GroupBox2, leaving a 22 pixel
        ' margin.
        RTB.Width = Me.Width - (GroupBox2.Width + GroupBox2.Left + 22)
        Dim flusso As String = "files/istituzione"

        ' The relative path resolves against the working directory. The file is optional, and
        ' without it the field keeps its designer text.
        If System.IO.File.Exists(flusso) = True Then
            FileOpen(1, flusso, OpenMode.Input)
            EditIstituzione.Text = InputString(1, LOF(1))
            FileClose(1)
        End If

        aperto = True

    End Sub

    Private MiaStringa As String
    ''' <summary>
    ''' Returns the sheet header and also stores it in Intesta(NumSchede). When there is no surname,
    ''' a blank name line is printed for the pupil to fill in.
    ''' </summary>
    Public Function Intestazione() As String

        Dim miaintest As String
        If editCognome.Text <> "" Then
            miaintest = editCognome.Text & " " & editNome.Text & "        " & Format(Now, "d/M/yyyy") & "    **" & EditIstituzione.Text & "**"
            Intesta(NumSchede) = editCognome.Text & " " & editNome.Text & "        " & Format(Now, "d/M/yyyy") & "    **" & EditIstituzione.Text & "**"
        Else
            miaintest = "Nome:_________________________       " & Format(Now, "d/M/yyyy") & "    **" & EditIstituzione.Text & "**"
            Intesta(NumSchede) = "Nome:_________________________       " & Format(Now, "d/M/yyyy") & "    **" & EditIstituzione.Text & "**"
        End If
        Return miaintest
    End Function


    ' When the free text is edited, update the file
    Private Sub EditIstituzione_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditIstituzione.Leave

        Dim flusso As String = "files/istituzione"
        Dim testo As String = EditIstituzione.Text
        testo = testo.Trim
        testo = String.Intern(testo)

        ' File number 1 is also used in the Load handler, so the two must not be open at the same
        ' time. Output mode overwrites the whole file, and the "files" folder is made if missing.
        System.IO.Directory.CreateDirectory("files")
        FileOpen(1, flusso, OpenMode.Output)

        Print(1, testo)

        FileClose(1)

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, _
    RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, RadioButton5.CheckedChanged, RadioButton6.CheckedChanged, RadioButton7.CheckedChanged, _
     RadioButton8.CheckedChanged, RadioButton9.CheckedChanged, RadioButton10.CheckedChanged

        ' The level is read from the radio button's caption with Val, so the captions must begin
        ' with the level number. A caption without a leading number gives 0, which falls to the
        ' Case Else branches.
        livello = Val(sender.Text)


    End Sub

#Region " STAMPA "

    ''' <summary>
    ''' Prints the answers of every sheet marked in stampato. dUndo is rebuilt on each page, and the
    ''' chars offset stays valid only because nothing changes that text between pages of one job.
    ''' </summary>
    Private Sub pris_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pris.PrintPage
        Static chars As Integer ' Indice del primo carattere della pagina corrente

        Dim dUndo As String = ""

        Dim j As Integer
        For j = 1 To NumSchede
            If stampato(j) Then
                If j > 1 Then dUndo &= vbCrLf & vbCrLf & Intesta(j) & vbCrLf Else dUndo &= Intesta(j) & vbCrLf
                dUndo &= undo(j)
            End If

        Next j

        Dim charsFitted As Integer
        Dim linesFilled As Integer
        Dim pageSettings As PageSettings = pris.DefaultPageSettings
        Dim PrintAreaHeight, PrintAreaWidth, MarginLeft, MarginTop As Integer
        Dim LinesPerPage As Integer
        Dim rectPrintingArea As RectangleF
        Dim fmt As StringFormat
        Dim Y As Integer


        PrintAreaHeight = pageSettings.PaperSize.Height - pageSettings.Margins.Top - pageSettings.Margins.Bottom
        PrintAreaWidth = pageSettings.PaperSize.Width - pageSettings.Margins.Left - pageSettings.Margins.Right
        MarginLeft = pageSettings.Margins.Left
        MarginTop = pageSettings.Margins.Top

        'We must release this reference.
        pageSettings = Nothing

        If pris.DefaultPageSettings.Landscape Then
            Y = PrintAreaHeight
            PrintAreaHeight = PrintAreaWidth
            PrintAreaWidth = Y
        End If

        ' Calculate the number of lines per page.
        LinesPerPage = CInt(PrintAreaHeight / MyFont.Height)

        ' Calculate the PrintArea rectangle.
        rectPrintingArea = New RectangleF(MarginLeft, MarginTop, PrintAreaWidth, PrintAreaHeight)

        ' Print each line of the file until page is full
        fmt = New StringFormat(StringFormatFlags.LineLimit)
        e.Graphics.MeasureString(Mid(dUndo, chars + 1), MyFont, New SizeF(PrintAreaWidth, PrintAreaHeight), fmt, charsFitted, linesFilled)
        ' Draws the string within the bounds of the page
        e.Graphics.DrawString(Mid(dUndo, chars + 1), MyFont, Brushes.Black, rectPrintingArea, fmt)

        chars += charsFitted
        ' Remember the starting position of the next 


        If chars < dUndo.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            chars = 0
        End If

    End Sub

#End Region

    Private Sub NumOPerazioni_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumOPerazioni.TextChanged

        ' Problems are limited to 20 per block, which keeps indices to two digits and the level 1
        ' and 2 repeat loops finite. A rejected value leaves NumOpe unchanged.
        If IsNumeric(NumOPerazioni.Text) And Val(NumOPerazioni.Text) <= 20 Then
            NumOpe = Val(NumOPerazioni.Text)
        Else
            MessageBox.Show("Numero eccessivo di operazioni" & vbCrLf & "o valore numerico non valido", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim ios As Integer

        ' Clears every sheet slot, up to the array bounds, and starts numbering again from 1.
        NumSchede = 0
        MiaStringa = ""
        For ios = 0 To UBound(stampato)
            stampato(ios) = False
            undo(ios) = ""
            Intesta(ios) = ""
        Next
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        End
    End Sub

End Class
