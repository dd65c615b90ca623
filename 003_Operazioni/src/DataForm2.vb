Public Class DataForm2
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            UpdateDataSet()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            LoadDataSet()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnCancelAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Reverts rows to their last load or save; rows added since are removed.
        objopeSet.RejectChanges()
    End Sub

    Public Sub UpdateDataSet()
        Dim objDF1 As New DataForm1
        Dim objoperstemp As New opeSet

        'Concludi l'editing e assicurati che i dati
        'immessi nel Dataset siano validi
        Me.BindingContext(objopeSet, "OpeAlunni").EndCurrentEdit()

        'Crea una copia delle modifiche ai dati contenuti 
        'nel Dataset
        objoperstemp = objopeSet.GetChanges
        ' Se non vi sono modifiche ai dati, GetChanges restituisce
        ' Nothing,
        '  quindi verifichiamo che vi siano modifiche da aggiornare.
        If (Not (objoperstemp Is Nothing)) Then
            ' Merge and AcceptChanges run only if UpdateDataSource returns normally, so a failed
            ' save keeps the edits pending.
            Try
                ' Passiamo all'altra form un Dataset contenente
                ' solo le modifiche, non l'intero Dataset.
                objDF1.UpdateDataSource(objoperstemp)

                ' Applica le modifiche al dataset originale
                objopeSet.Merge(objoperstemp)
                ' Marks all rows unchanged, so the next GetChanges does not resend saved rows.
                objopeSet.AcceptChanges()

            Catch ex As Exception
                'Rilancia l'eccezione al chiamante per gestirla e 
                'evitare l'interruzione dell'applicazione.
                Throw ex
            End Try
        End If
    End Sub

    Public Sub LoadDataSet()
        Dim objDF1 As New DataForm1
        Dim objDSTemp As New opeSet

        ' Fill into a separate dataset first, so a failed read leaves the current rows untouched.
        Try
            objDF1.FillDataSet(objDSTemp)
        Catch ex As Exception

            Throw ex
        End Try

        Try
            'prima di aggiungere le nuove righe, cancella tutte quelle esistenti
            objopeSet.Clear()
            ' Clearing first makes the reloaded rows replace the old ones rather than merge into
            ' them.
            objopeSet.Merge(objDSTemp)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub DataForm2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Grid sits 35 pixels below the panel: panel 40, client area 400 gives top 75, height 325.
        grdOpeAlunni.Top = Panel1.Height + 35
        grdOpeAlunni.Height = Me.ClientSize.Height - (Panel1.Height + 35)
    End Sub
End Class
