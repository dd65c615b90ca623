<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataForm2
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

    Friend WithEvents grdOpeAlunni As System.Windows.Forms.DataGrid
    Friend WithEvents objopeSet As Operazioni.opeSet
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button

    #Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DataForm2))
        Me.objopeSet = New Operazioni.opeSet()
        Me.grdOpeAlunni = New System.Windows.Forms.DataGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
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
        'grdOpeAlunni
        '
        Me.grdOpeAlunni.DataMember = "OpeAlunni"
        Me.grdOpeAlunni.DataSource = Me.objopeSet
        Me.grdOpeAlunni.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grdOpeAlunni.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdOpeAlunni.Location = New System.Drawing.Point(0, 146)
        Me.grdOpeAlunni.Name = "grdOpeAlunni"
        Me.grdOpeAlunni.Size = New System.Drawing.Size(696, 164)
        Me.grdOpeAlunni.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button1, Me.Button2, Me.Button3})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(696, 56)
        Me.Panel1.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Bitmap)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 56)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Carica"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Bitmap)
        Me.Button2.Location = New System.Drawing.Point(112, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 56)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Aggio&rna"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Bitmap)
        Me.Button3.Location = New System.Drawing.Point(232, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 56)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "A&nnulla tutto"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'DataForm2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(696, 310)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel1, Me.grdOpeAlunni})
        Me.Name = "DataForm2"
        Me.Text = "Griglia Data Base"
        CType(Me.objopeSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdOpeAlunni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
