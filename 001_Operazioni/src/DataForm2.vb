Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms


Public Class DataForm2

    Public Sub New()
        MyBase.New()

        '
        ' Required for Windows Forms Designer support
        '
        InitializeComponent()

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try

            UpdateDataSet()

            'Update button is clicked
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            
            'Calls the LoadDataset class function to LoadDataset
            LoadDataSet()

            'Load Button is clicked
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnCancelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        'Rejects all changes
        objopeSet.RejectChanges()
    End Sub


    ''' <summary>
    ''' Ends the edit in progress first so the row being typed is included in GetChanges. If
    ''' UpdateDataSource throws, Merge and AcceptChanges are skipped and the changes stay pending
    ''' for another try.
    ''' </summary>
    Public Sub UpdateDataSet()
        Dim objDataForm As New DataForm1
        Dim objopeSet2 As New opeSet

        'Ends the current edit
        Me.BindingContext(objopeSet, "OpeAlunni").EndCurrentEdit()

        'Propagate changes from DataSet
        ' to the DataAdapter
        objopeSet2 = objopeSet.GetChanges
        ' GetChanges returns Nothing when no change is pending, so nothing is sent.
        If Not objopeSet2 Is Nothing Then
            Try

                'Updates the data
                objDataForm.UpdateDataSource(objopeSet2)

                ' AcceptChanges then marks every row unchanged, so the same rows are not sent
                ' again.
                objopeSet.Merge(objopeSet2)

                'Accepts changes into the DataSet
                objopeSet.AcceptChanges()
            Catch exc As System.Exception
                Throw exc
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Fills a separate set first, so objopeSet is cleared only after the fill succeeds. Clearing
    ''' also drops any pending edits.
    ''' </summary>
    Public Sub LoadDataSet()
        Dim objDataForm As New DataForm1
        Dim objopeSet2 As New opeSet

        Try

            'Loads data into the DataSet
            objDataForm.FillDataSet(objopeSet2)
        Catch exc As System.Exception
            Throw exc
        End Try

        Try

            'Clears the DataSet
            objopeSet.Clear()


            'Merge data into the typed DataSet
            objopeSet.Merge(objopeSet2)
        Catch exc2 As System.Exception
            Throw exc2
        End Try

    End Sub

    Private Sub DataForm2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' With Panel1 at 56 pixels the grid starts at 91 and is 91 shorter than the form's client
        ' area.
        grdOpeAlunni.Top = Panel1.Height + 35
        grdOpeAlunni.Height = Me.ClientSize.Height - (Panel1.Height + 35)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub
End Class
