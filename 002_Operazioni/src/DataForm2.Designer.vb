Partial Public Class DataForm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents objopeSet As Operazioni.opeSet
    Friend WithEvents btnCancelAll As System.Windows.Forms.Button
    Friend WithEvents grdOpeAlunni As System.Windows.Forms.DataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DataForm2))
        Me.objopeSet = New Operazioni.opeSet()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnCancelAll = New System.Windows.Forms.Button()
        Me.grdOpeAlunni = New System.Windows.Forms.DataGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.objopeSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdOpeAlunni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'objopeSet
        '
        Me.objopeSet.DataSetName = "opeSet"
        Me.objopeSet.Locale = New System.Globalization.CultureInfo("it-IT")
        Me.objopeSet.Namespace = "http://www.tempuri.org/opeSet.xsd"
        '
        'btnLoad
        '
        Me.btnLoad.Image = CType(resources.GetObject("btnLoad.Image"), System.Drawing.Bitmap)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(104, 56)
        Me.btnLoad.TabIndex = 0
        Me.btnLoad.Text = "&Carica"
        Me.btnLoad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUpdate
        '
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Bitmap)
        Me.btnUpdate.Location = New System.Drawing.Point(112, 0)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(112, 56)
        Me.btnUpdate.TabIndex = 1
        Me.btnUpdate.Text = "Aggio&rna"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancelAll
        '
        Me.btnCancelAll.Image = CType(resources.GetObject("btnCancelAll.Image"), System.Drawing.Bitmap)
        Me.btnCancelAll.Location = New System.Drawing.Point(232, 0)
        Me.btnCancelAll.Name = "btnCancelAll"
        Me.btnCancelAll.Size = New System.Drawing.Size(120, 56)
        Me.btnCancelAll.TabIndex = 2
        Me.btnCancelAll.Text = "A&nnulla tutto"
        Me.btnCancelAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdOpeAlunni
        '
        Me.grdOpeAlunni.DataMember = "OpeAlunni"
        Me.grdOpeAlunni.DataSource = Me.objopeSet
        Me.grdOpeAlunni.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grdOpeAlunni.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdOpeAlunni.Location = New System.Drawing.Point(0, 54)
        Me.grdOpeAlunni.Name = "grdOpeAlunni"
        Me.grdOpeAlunni.Size = New System.Drawing.Size(744, 496)
        Me.grdOpeAlunni.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnLoad, Me.btnUpdate, Me.btnCancelAll})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(744, 56)
        Me.Panel1.TabIndex = 4
        '
        'DataForm2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(744, 550)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel1, Me.grdOpeAlunni})
        Me.Name = "DataForm2"
        Me.Text = "Griglia Data Base"
        CType(Me.objopeSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdOpeAlunni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
