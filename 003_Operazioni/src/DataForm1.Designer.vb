Partial Public Class DataForm1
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

    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents objopeSet As Operazioni.opeSet
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents lblClasse As System.Windows.Forms.Label
    Friend WithEvents lblCognome As System.Windows.Forms.Label
    Friend WithEvents editClasse As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents editCognome As System.Windows.Forms.TextBox
    Friend WithEvents edititem1 As System.Windows.Forms.CheckBox
    Friend WithEvents edititem10 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents edititem2 As System.Windows.Forms.CheckBox
    Friend WithEvents edititem3 As System.Windows.Forms.CheckBox
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents edititem4 As System.Windows.Forms.CheckBox
    Friend WithEvents edititem5 As System.Windows.Forms.CheckBox
    Friend WithEvents edititem6 As System.Windows.Forms.CheckBox
    Friend WithEvents edititem7 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents edititem8 As System.Windows.Forms.CheckBox
    Friend WithEvents edititem9 As System.Windows.Forms.CheckBox
    Friend WithEvents editNome As System.Windows.Forms.TextBox
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnNavFirst As System.Windows.Forms.Button
    Friend WithEvents btnNavPrev As System.Windows.Forms.Button
    Friend WithEvents lblNavLocation As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnNavNext As System.Windows.Forms.Button
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents editID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents Divi As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents Sottrai As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents RTB As System.Windows.Forms.RichTextBox
    Friend WithEvents EditIstituzione As System.Windows.Forms.TextBox
    Friend WithEvents Molti As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents Addin As System.Windows.Forms.CheckBox
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents NumOPerazioni As System.Windows.Forms.TextBox
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.objopeSet = New Operazioni.opeSet
        Me.OleDbDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblCognome = New System.Windows.Forms.Label
        Me.editCognome = New System.Windows.Forms.TextBox
        Me.lblNome = New System.Windows.Forms.Label
        Me.editNome = New System.Windows.Forms.TextBox
        Me.lblClasse = New System.Windows.Forms.Label
        Me.editClasse = New System.Windows.Forms.TextBox
        Me.editID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.EditIstituzione = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.btnNavFirst = New System.Windows.Forms.Button
        Me.btnNavPrev = New System.Windows.Forms.Button
        Me.lblNavLocation = New System.Windows.Forms.Label
        Me.btnNavNext = New System.Windows.Forms.Button
        Me.btnLast = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Addin = New System.Windows.Forms.CheckBox
        Me.Sottrai = New System.Windows.Forms.CheckBox
        Me.Molti = New System.Windows.Forms.CheckBox
        Me.Divi = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumOPerazioni = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.edititem1 = New System.Windows.Forms.CheckBox
        Me.edititem2 = New System.Windows.Forms.CheckBox
        Me.edititem3 = New System.Windows.Forms.CheckBox
        Me.edititem4 = New System.Windows.Forms.CheckBox
        Me.edititem5 = New System.Windows.Forms.CheckBox
        Me.edititem6 = New System.Windows.Forms.CheckBox
        Me.edititem7 = New System.Windows.Forms.CheckBox
        Me.edititem8 = New System.Windows.Forms.CheckBox
        Me.edititem9 = New System.Windows.Forms.CheckBox
        Me.edititem10 = New System.Windows.Forms.CheckBox
        Me.RTB = New System.Windows.Forms.RichTextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        CType(Me.objopeSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT Classe, Cognome, ID, item1, item10, item2, item3, item4, item5, item6, item7, item8, item9, Nome FROM OpeAlunni"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;Data Source=files\db1.mdb;Mode=ReadWrite;Extended Properties="""";Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO OpeAlunni(Classe, Cognome, item1, item10, item2, item3, item4, item5, item6, item7, item8, item9, Nome) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Classe", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Classe", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Cognome", System.Data.OleDb.OleDbType.VarWChar, 50, "Cognome"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item1", System.Data.OleDb.OleDbType.Boolean, 2, "item1"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item10", System.Data.OleDb.OleDbType.Boolean, 2, "item10"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item2", System.Data.OleDb.OleDbType.Boolean, 2, "item2"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item3", System.Data.OleDb.OleDbType.Boolean, 2, "item3"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item4", System.Data.OleDb.OleDbType.Boolean, 2, "item4"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item5", System.Data.OleDb.OleDbType.Boolean, 2, "item5"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item6", System.Data.OleDb.OleDbType.Boolean, 2, "item6"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item7", System.Data.OleDb.OleDbType.Boolean, 2, "item7"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item8", System.Data.OleDb.OleDbType.Boolean, 2, "item8"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item9", System.Data.OleDb.OleDbType.Boolean, 2, "item9"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Nome", System.Data.OleDb.OleDbType.VarWChar, 50, "Nome"))
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE OpeAlunni SET Classe = ?, Cognome = ?, item1 = ?, item10 = ?, item2 = ?, item3 = ?, item4 = ?, item5 = ?, item6 = ?, item7 = ?, item8 = ?, item9 = ?, Nome = ? WHERE (ID = ?) AND (Cognome = ? OR ? IS NULL AND Cognome IS NULL) AND (Nome = ? OR ? IS NULL AND Nome IS NULL) AND (item1 = ?) AND (item10 = ?) AND (item2 = ?) AND (item3 = ?) AND (item4 = ?) AND (item5 = ?) AND (item6 = ?) AND (item7 = ?) AND (item8 = ?) AND (item9 = ?)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Classe", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Classe", System.Data.DataRowVersion.Current, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Cognome", System.Data.OleDb.OleDbType.VarWChar, 50, "Cognome"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item1", System.Data.OleDb.OleDbType.Boolean, 2, "item1"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item10", System.Data.OleDb.OleDbType.Boolean, 2, "item10"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item2", System.Data.OleDb.OleDbType.Boolean, 2, "item2"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item3", System.Data.OleDb.OleDbType.Boolean, 2, "item3"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item4", System.Data.OleDb.OleDbType.Boolean, 2, "item4"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item5", System.Data.OleDb.OleDbType.Boolean, 2, "item5"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item6", System.Data.OleDb.OleDbType.Boolean, 2, "item6"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item7", System.Data.OleDb.OleDbType.Boolean, 2, "item7"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item8", System.Data.OleDb.OleDbType.Boolean, 2, "item8"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("item9", System.Data.OleDb.OleDbType.Boolean, 2, "item9"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Nome", System.Data.OleDb.OleDbType.VarWChar, 50, "Nome"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Cognome", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Cognome", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Cognome1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Cognome", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Nome", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Nome", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Nome1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Nome", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item1", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item10", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item10", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item2", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item3", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item3", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item4", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item4", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item5", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item5", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item6", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item6", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item7", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item7", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item8", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item8", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item9", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item9", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM OpeAlunni WHERE (ID = ?) AND (Cognome = ? OR ? IS NULL AND Cognome IS NULL) AND (Nome = ? OR ? IS NULL AND Nome IS NULL) AND (item1 = ?) AND (item10 = ?) AND (item2 = ?) AND (item3 = ?) AND (item4 = ?) AND (item5 = ?) AND (item6 = ?) AND (item7 = ?) AND (item8 = ?) AND (item9 = ?)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Cognome", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Cognome", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Cognome1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Cognome", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Nome", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Nome", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Nome1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Nome", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item1", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item1", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item10", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item10", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item2", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item2", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item3", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item3", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item4", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item4", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item5", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item5", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item6", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item6", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item7", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item7", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item8", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item8", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_item9", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "item9", System.Data.DataRowVersion.Original, Nothing))
        '
        'objopeSet
        '
        Me.objopeSet.DataSetName = "opeSet"
        Me.objopeSet.Locale = New System.Globalization.CultureInfo("it-IT")
        Me.objopeSet.Namespace = "http://www.tempuri.org/opeSet.xsd"
        '
        'OleDbDataAdapter1
        '
        Me.OleDbDataAdapter1.DeleteCommand = Me.OleDbDeleteCommand1
        Me.OleDbDataAdapter1.InsertCommand = Me.OleDbInsertCommand1
        Me.OleDbDataAdapter1.SelectCommand = Me.OleDbSelectCommand1
        Me.OleDbDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "OpeAlunni", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Classe", "Classe"), New System.Data.Common.DataColumnMapping("Cognome", "Cognome"), New System.Data.Common.DataColumnMapping("Nome", "Nome"), New System.Data.Common.DataColumnMapping("item1", "item1"), New System.Data.Common.DataColumnMapping("item2", "item2"), New System.Data.Common.DataColumnMapping("item3", "item3"), New System.Data.Common.DataColumnMapping("item4", "item4"), New System.Data.Common.DataColumnMapping("item5", "item5"), New System.Data.Common.DataColumnMapping("item6", "item6"), New System.Data.Common.DataColumnMapping("item7", "item7"), New System.Data.Common.DataColumnMapping("item8", "item8"), New System.Data.Common.DataColumnMapping("item9", "item9"), New System.Data.Common.DataColumnMapping("item10", "item10")})})
        Me.OleDbDataAdapter1.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.EditIstituzione, Me.Label1, Me.editClasse, Me.lblClasse, Me.editCognome, Me.lblCognome, Me.lblNome, Me.editNome, Me.editID})
        Me.GroupBox1.Location = New System.Drawing.Point(16, 128)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 152)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Alunno"
        '
        'lblCognome
        '
        Me.lblCognome.Location = New System.Drawing.Point(64, 20)
        Me.lblCognome.Name = "lblCognome"
        Me.lblCognome.Size = New System.Drawing.Size(72, 23)
        Me.lblCognome.TabIndex = 0
        Me.lblCognome.Text = "Cognome"
        Me.lblCognome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'editCognome
        '
        Me.editCognome.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objopeSet, "OpeAlunni.Cognome"))
        Me.editCognome.Location = New System.Drawing.Point(152, 20)
        Me.editCognome.Name = "editCognome"
        Me.editCognome.Size = New System.Drawing.Size(136, 23)
        Me.editCognome.TabIndex = 1
        Me.editCognome.Text = ""
        '
        'lblNome
        '
        Me.lblNome.Location = New System.Drawing.Point(56, 50)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(80, 23)
        Me.lblNome.TabIndex = 2
        Me.lblNome.Text = "Nome"
        Me.lblNome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'editNome
        '
        Me.editNome.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objopeSet, "OpeAlunni.Nome"))
        Me.editNome.Location = New System.Drawing.Point(152, 50)
        Me.editNome.Name = "editNome"
        Me.editNome.Size = New System.Drawing.Size(136, 23)
        Me.editNome.TabIndex = 3
        Me.editNome.Text = ""
        '
        'lblClasse
        '
        Me.lblClasse.Location = New System.Drawing.Point(72, 80)
        Me.lblClasse.Name = "lblClasse"
        Me.lblClasse.Size = New System.Drawing.Size(64, 23)
        Me.lblClasse.TabIndex = 4
        Me.lblClasse.Text = "Classe"
        Me.lblClasse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'editClasse
        '
        Me.editClasse.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objopeSet, "OpeAlunni.Classe"))
        Me.editClasse.Location = New System.Drawing.Point(152, 80)
        Me.editClasse.Name = "editClasse"
        Me.editClasse.Size = New System.Drawing.Size(32, 23)
        Me.editClasse.TabIndex = 5
        Me.editClasse.Text = ""
        '
        'editID
        '
        Me.editID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objopeSet, "OpeAlunni.ID"))
        Me.editID.Location = New System.Drawing.Point(216, 80)
        Me.editID.Name = "editID"
        Me.editID.Size = New System.Drawing.Size(32, 23)
        Me.editID.TabIndex = 6
        Me.editID.Text = ""
        Me.editID.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 23)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Nome Istituzione"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EditIstituzione
        '
        Me.EditIstituzione.Location = New System.Drawing.Point(152, 116)
        Me.EditIstituzione.Name = "EditIstituzione"
        Me.EditIstituzione.Size = New System.Drawing.Size(136, 23)
        Me.EditIstituzione.TabIndex = 8
        Me.EditIstituzione.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button4, Me.btnNavFirst, Me.btnNavPrev, Me.lblNavLocation, Me.btnNavNext, Me.btnLast, Me.Button1})
        Me.GroupBox2.Location = New System.Drawing.Point(16, 284)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(352, 124)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Data Base"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Aqua
        Me.Button4.Location = New System.Drawing.Point(32, 20)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(256, 32)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "CARICA IL DATABASE"
        '
        'btnNavFirst
        '
        Me.btnNavFirst.Location = New System.Drawing.Point(32, 58)
        Me.btnNavFirst.Name = "btnNavFirst"
        Me.btnNavFirst.Size = New System.Drawing.Size(40, 23)
        Me.btnNavFirst.TabIndex = 1
        Me.btnNavFirst.Text = "<<"
        '
        'btnNavPrev
        '
        Me.btnNavPrev.Location = New System.Drawing.Point(72, 58)
        Me.btnNavPrev.Name = "btnNavPrev"
        Me.btnNavPrev.Size = New System.Drawing.Size(35, 23)
        Me.btnNavPrev.TabIndex = 2
        Me.btnNavPrev.Text = "<"
        '
        'lblNavLocation
        '
        Me.lblNavLocation.BackColor = System.Drawing.Color.White
        Me.lblNavLocation.Location = New System.Drawing.Point(104, 58)
        Me.lblNavLocation.Name = "lblNavLocation"
        Me.lblNavLocation.Size = New System.Drawing.Size(104, 23)
        Me.lblNavLocation.TabIndex = 3
        Me.lblNavLocation.Text = "Nessun record"
        Me.lblNavLocation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNavNext
        '
        Me.btnNavNext.Location = New System.Drawing.Point(208, 58)
        Me.btnNavNext.Name = "btnNavNext"
        Me.btnNavNext.Size = New System.Drawing.Size(35, 23)
        Me.btnNavNext.TabIndex = 4
        Me.btnNavNext.Text = ">"
        '
        'btnLast
        '
        Me.btnLast.Location = New System.Drawing.Point(248, 58)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(40, 23)
        Me.btnLast.TabIndex = 5
        Me.btnLast.Text = ">>"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Aqua
        Me.Button1.Location = New System.Drawing.Point(96, 86)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 30)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "&Griglia"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadioButton1, Me.RadioButton2, Me.RadioButton3, Me.RadioButton4, Me.RadioButton5, Me.RadioButton6, Me.RadioButton7, Me.RadioButton8, Me.RadioButton9, Me.RadioButton10})
        Me.GroupBox3.Location = New System.Drawing.Point(16, 412)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(352, 64)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Livello"
        '
        'RadioButton1
        '
        Me.RadioButton1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton1.Location = New System.Drawing.Point(8, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(32, 32)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "1"
        Me.RadioButton1.Checked = True
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton2
        '
        Me.RadioButton2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton2.Location = New System.Drawing.Point(42, 24)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(32, 32)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "2"
        Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton3
        '
        Me.RadioButton3.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton3.Location = New System.Drawing.Point(76, 24)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(32, 32)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "3"
        Me.RadioButton3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton4
        '
        Me.RadioButton4.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton4.Location = New System.Drawing.Point(110, 24)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(32, 32)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "4"
        Me.RadioButton4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton5
        '
        Me.RadioButton5.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton5.Location = New System.Drawing.Point(144, 24)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(32, 32)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "5"
        Me.RadioButton5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton6
        '
        Me.RadioButton6.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton6.Location = New System.Drawing.Point(178, 24)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(32, 32)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "6"
        Me.RadioButton6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton7
        '
        Me.RadioButton7.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton7.Location = New System.Drawing.Point(212, 24)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(32, 32)
        Me.RadioButton7.TabIndex = 6
        Me.RadioButton7.Text = "7"
        Me.RadioButton7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton8
        '
        Me.RadioButton8.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton8.Location = New System.Drawing.Point(246, 24)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(32, 32)
        Me.RadioButton8.TabIndex = 7
        Me.RadioButton8.Text = "8"
        Me.RadioButton8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton9
        '
        Me.RadioButton9.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton9.Location = New System.Drawing.Point(280, 24)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(32, 32)
        Me.RadioButton9.TabIndex = 8
        Me.RadioButton9.Text = "9"
        Me.RadioButton9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton10
        '
        Me.RadioButton10.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton10.Location = New System.Drawing.Point(314, 24)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(32, 32)
        Me.RadioButton10.TabIndex = 9
        Me.RadioButton10.Text = "10"
        Me.RadioButton10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.Addin, Me.Sottrai, Me.Molti, Me.Divi, Me.Label2, Me.NumOPerazioni})
        Me.GroupBox4.Location = New System.Drawing.Point(16, 480)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(352, 104)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Operazioni"
        '
        'Addin
        '
        Me.Addin.Location = New System.Drawing.Point(16, 20)
        Me.Addin.Name = "Addin"
        Me.Addin.Size = New System.Drawing.Size(150, 24)
        Me.Addin.TabIndex = 0
        Me.Addin.Text = "Addizioni"
        '
        'Sottrai
        '
        Me.Sottrai.Location = New System.Drawing.Point(176, 20)
        Me.Sottrai.Name = "Sottrai"
        Me.Sottrai.Size = New System.Drawing.Size(150, 24)
        Me.Sottrai.TabIndex = 1
        Me.Sottrai.Text = "Sottrazioni"
        '
        'Molti
        '
        Me.Molti.Location = New System.Drawing.Point(16, 46)
        Me.Molti.Name = "Molti"
        Me.Molti.Size = New System.Drawing.Size(150, 24)
        Me.Molti.TabIndex = 2
        Me.Molti.Text = "Moltiplicazioni"
        '
        'Divi
        '
        Me.Divi.Location = New System.Drawing.Point(176, 46)
        Me.Divi.Name = "Divi"
        Me.Divi.Size = New System.Drawing.Size(150, 24)
        Me.Divi.TabIndex = 3
        Me.Divi.Text = "Divisioni"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Operazioni per gruppo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumOPerazioni
        '
        Me.NumOPerazioni.Location = New System.Drawing.Point(176, 74)
        Me.NumOPerazioni.Name = "NumOPerazioni"
        Me.NumOPerazioni.Size = New System.Drawing.Size(40, 23)
        Me.NumOPerazioni.TabIndex = 5
        Me.NumOPerazioni.Text = "5"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.AddRange(New System.Windows.Forms.Control() {Me.edititem1, Me.edititem2, Me.edititem3, Me.edititem4, Me.edititem5, Me.edititem6, Me.edititem7, Me.edititem8, Me.edititem9, Me.edititem10})
        Me.GroupBox5.Location = New System.Drawing.Point(16, 588)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(352, 80)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Items"
        '
        'edititem1
        '
        Me.edititem1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.objopeSet, "OpeAlunni.item1"))
        Me.edititem1.Location = New System.Drawing.Point(16, 20)
        Me.edititem1.Name = "edititem1"
        Me.edititem1.Size = New System.Drawing.Size(60, 24)
        Me.edititem1.TabIndex = 0
        Me.edititem1.Text = "1"
        '
        'edititem2
        '
        Me.edititem2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.objopeSet, "OpeAlunni.item2"))
        Me.edititem2.Location = New System.Drawing.Point(82, 20)
        Me.edititem2.Name = "edititem2"
        Me.edititem2.Size = New System.Drawing.Size(60, 24)
        Me.edititem2.TabIndex = 1
        Me.edititem2.Text = "2"
        '
        'edititem3
        '
        Me.edititem3.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.objopeSet, "OpeAlunni.item3"))
        Me.edititem3.Location = New System.Drawing.Point(148, 20)
        Me.edititem3.Name = "edititem3"
        Me.edititem3.Size = New System.Drawing.Size(60, 24)
        Me.edititem3.TabIndex = 2
        Me.edititem3.Text = "3"
        '
        'edititem4
        '
        Me.edititem4.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.objopeSet, "OpeAlunni.item4"))
        Me.edititem4.Location = New System.Drawing.Point(214, 20)
        Me.edititem4.Name = "edititem4"
        Me.edititem4.Size = New System.Drawing.Size(60, 24)
        Me.edititem4.TabIndex = 3
        Me.edititem4.Text = "4"
        '
        'edititem5
        '
        Me.edititem5.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.objopeSet, "OpeAlunni.item5"))
        Me.edititem5.Location = New System.Drawing.Point(280, 20)
        Me.edititem5.Name = "edititem5"
        Me.edititem5.Size = New System.Drawing.Size(60, 24)
        Me.edititem5.TabIndex = 4
        Me.edititem5.Text = "5"
        '
        'edititem6
        '
        Me.edititem6.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.objopeSet, "OpeAlunni.item6"))
        Me.edititem6.Location = New System.Drawing.Point(16, 48)
        Me.edititem6.Name = "edititem6"
        Me.edititem6.Size = New System.Drawing.Size(60, 24)
        Me.edititem6.TabIndex = 5
        Me.edititem6.Text = "6"
        '
        'edititem7
        '
        Me.edititem7.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.objopeSet, "OpeAlunni.item7"))
        Me.edititem7.Location = New System.Drawing.Point(82, 48)
        Me.edititem7.Name = "edititem7"
        Me.edititem7.Size = New System.Drawing.Size(60, 24)
        Me.edititem7.TabIndex = 6
        Me.edititem7.Text = "7"
        '
        'edititem8
        '
        Me.edititem8.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.objopeSet, "OpeAlunni.item8"))
        Me.edititem8.Location = New System.Drawing.Point(148, 48)
        Me.edititem8.Name = "edititem8"
        Me.edititem8.Size = New System.Drawing.Size(60, 24)
        Me.edititem8.TabIndex = 7
        Me.edititem8.Text = "8"
        '
        'edititem9
        '
        Me.edititem9.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.objopeSet, "OpeAlunni.item9"))
        Me.edititem9.Location = New System.Drawing.Point(214, 48)
        Me.edititem9.Name = "edititem9"
        Me.edititem9.Size = New System.Drawing.Size(60, 24)
        Me.edititem9.TabIndex = 8
        Me.edititem9.Text = "9"
        '
        'edititem10
        '
        Me.edititem10.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.objopeSet, "OpeAlunni.item10"))
        Me.edititem10.Location = New System.Drawing.Point(280, 48)
        Me.edititem10.Name = "edititem10"
        Me.edititem10.Size = New System.Drawing.Size(60, 24)
        Me.edititem10.TabIndex = 9
        Me.edititem10.Text = "10"
        '
        'RTB
        '
        Me.RTB.Dock = System.Windows.Forms.DockStyle.Right
        Me.RTB.Location = New System.Drawing.Point(392, 0)
        Me.RTB.Name = "RTB"
        Me.RTB.Size = New System.Drawing.Size(536, 680)
        Me.RTB.TabIndex = 6
        Me.RTB.Text = ""
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(35, 35)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(392, 42)
        Me.ToolBar1.TabIndex = 7
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ToolBarButton1.Text = "SCHEDA"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Text = "Genera"
        Me.ToolBarButton2.ToolTipText = "Genera scheda"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Text = "Anteprima"
        Me.ToolBarButton3.ToolTipText = "Anteprima di stampa"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Text = "Stampa"
        Me.ToolBarButton4.ToolTipText = "Stampa"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ToolBarButton5.Text = "RISULTATI"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Text = "Mostra"
        Me.ToolBarButton6.ToolTipText = "Mostra i risultati"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Text = "Anteprima"
        Me.ToolBarButton7.ToolTipText = "Anteprima dei risultati"
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Text = "Stampa"
        Me.ToolBarButton8.ToolTipText = "Stampa dei risultati"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.Text = "Carattere"
        Me.ToolBarButton10.ToolTipText = "Carattere"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem4, Me.MenuItem3})
        Me.MenuItem1.Text = "&Sessione"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "&Nuova sessione"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "&Esci"
        '
        'DataForm1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
        Me.ClientSize = New System.Drawing.Size(928, 680)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ToolBar1, Me.RTB, Me.GroupBox5, Me.GroupBox4, Me.GroupBox3, Me.GroupBox2, Me.GroupBox1})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu = Me.MainMenu1
        Me.Name = "DataForm1"
        Me.Text = "Operazioni"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.objopeSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
