' Form that loads and saves the OpeAlunni table through a DataForm1 instance, keeping the
' in-memory opeSet that backs the grid. Load fills a temporary set and then swaps its rows into
' objopeSet; Update sends only the pending changes and then accepts them locally; Cancel discards
' the edits. Exceptions from both paths reach the button handlers, which show the message.
Imports System.Data
Imports System.Data.SqlClient

Public Class DataForm2

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            UpdateDataSet()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Try
            LoadDataSet()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnCancelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelAll.Click
        objopeSet.RejectChanges()
    End Sub

    Sub UpdateDataSet()

        Dim objDataForm As DataForm1 = New DataForm1()
        Dim dsChanges As opeSet = New opeSet()

        ' Ensure all edits are committed. 
        BindingContext(objopeSet, "OpeAlunni").EndCurrentEdit()

        ' GetChanges returns Nothing when no row was added, edited or deleted, and in that case
        ' the save is skipped.
        dsChanges = CType(objopeSet.GetChanges(), opeSet)

        If Not (dsChanges Is Nothing) Then
            Try
                objDataForm.UpdateDataSource(dsChanges)
                objopeSet.Merge(dsChanges)
                ' Marks every row as unchanged so the same edits are not sent again on the next
                ' save.
                objopeSet.AcceptChanges()
            Catch ex As System.Exception
                Throw ex
            End Try
        End If

    End Sub

    Sub LoadDataSet()
        Dim objDataForm As DataForm1 = New DataForm1()
        Dim dsTemp As opeSet = New opeSet()

        ' Load data into a temporary DataSet. 
        Try
            ' Filling a separate set first leaves the displayed data untouched if the fill throws.
            objDataForm.FillDataSet(dsTemp)
        Catch ex As System.Exception
            Throw ex
        End Try

        Try
            objopeSet.Clear()
            objopeSet.Merge(dsTemp)
        Catch ex As System.Exception
            Throw ex
        End Try

    End Sub

    Private Sub DataForm2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        grdOpeAlunni.Top = Panel1.Height + 35
        grdOpeAlunni.Height = Me.ClientSize.Height - (Panel1.Height + 35)
    End Sub
End Class
