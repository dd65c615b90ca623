Partial Public Class DataForm3
    Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "

    'Form esegue l'override del metodo Dispose della classe di base per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Friend WithEvents grdOpeAlunni As System.Windows.Forms.DataGrid
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents objopeSet As opeSet
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DataForm3))
        Me.objopeSet = New Operazioni.opeSet
        Me.grdOpeAlunni = New System.Windows.Forms.DataGrid
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.objopeSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdOpeAlunni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'objopeSet
        '
        Me.objopeSet.DataSetName = "opeSet"
        Me.objopeSet.Locale = New System.Globalization.CultureInfo("it-IT")
        Me.objopeSet.Namespace = "http://www.tempuri.org/opeSet.xsd"
        '
        'grdOpeAlunni
        '
        Me.grdOpeAlunni.DataMember = "OpeAlunni"
        Me.grdOpeAlunni.DataSource = Me.objopeSet
        Me.grdOpeAlunni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdOpeAlunni.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdOpeAlunni.Name = "grdOpeAlunni"
        Me.grdOpeAlunni.Size = New System.Drawing.Size(696, 286)
        Me.grdOpeAlunni.TabIndex = 3
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.AutoSize = False
        Me.ToolBar1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4})
        Me.ToolBar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(696, 42)
        Me.ToolBar1.TabIndex = 4
        Me.ToolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Text = "CARICA"
        Me.ToolBarButton2.ToolTipText = "Carica il database"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 0
        Me.ToolBarButton3.Text = "AGGIORNA"
        Me.ToolBarButton3.ToolTipText = "Aggiorna il database"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 2
        Me.ToolBarButton4.Text = "ANNULLA"
        Me.ToolBarButton4.ToolTipText = "&Annulla tutto"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'DataForm3
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(696, 286)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ToolBar1, Me.grdOpeAlunni})
        Me.Name = "DataForm3"
        Me.Text = "Griglia"
        CType(Me.objopeSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdOpeAlunni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
