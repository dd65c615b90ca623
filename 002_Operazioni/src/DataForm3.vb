Partial Public Class DataForm3
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

    End Sub

    Sub UpdateDataSet()
        Dim objDataForm As New DataForm1
        Dim objChangesopeSet As New opeSet

        ' Obtain the BindingManagerBase for the data source and
        ' call the EndCurrentEdit method to commit changes.
        Me.BindingContext(objopeSet, "OpeAlunni").EndCurrentEdit()

        ' Obtain the changes to the DataSet.
        objChangesopeSet = CType(objopeSet.GetChanges(), opeSet)

        ' GetChanges returns Nothing when no rows changed, so nothing is sent.
        If Not (objChangesopeSet Is Nothing) Then
            Try
                objDataForm.UpdateDataSource(objChangesopeSet)
                ' Merge the changes into the original opeSet.
                objopeSet.Merge(objChangesopeSet)
                ' Clear any errors.
                objopeSet.AcceptChanges()
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    Sub LoadDataSet()
        Dim objDataForm As New DataForm1
        Dim objTemp As New opeSet

        Try
            ' Filling a separate set means a failed fill leaves the bound data untouched.
            objDataForm.FillDataSet(objTemp)

        Catch ex As Exception
            Throw ex
        End Try

        ' Merge the opeSet schema and data into the
        ' DataSet object bound to the DataGrid control.
        Try
            ' Clearing first stops rows from an earlier load, including ones since deleted in the
            ' database, from surviving the merge.
            objopeSet.Clear()
            objopeSet.Merge(objTemp)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub grdOpeAlunni_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles grdOpeAlunni.Navigate

    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Indexes follow the AddRange order in the designer: 0 loads, 1 saves, 2 discards, so
        ' reordering the buttons changes which action runs.
        Select Case ToolBar1.Buttons.IndexOf(e.Button)
            Case 0
                Try
                    LoadDataSet()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Case 1
                Try
                    UpdateDataSet()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Case 2
                ' Reverts every row to its state at the last AcceptChanges, as after a successful
                ' save.
                objopeSet.RejectChanges()
        End Select
    End Sub
End Class
