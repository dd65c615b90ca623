''' <summary>
''' The pupils' DataSet: table OpeAlunni with the columns that the adapters map. The ten items are
''' Yes/No fields, so a new row starts with them False. Clone and GetChanges make another opeSet
''' through this constructor.
''' </summary>
Public Class opeSet
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "opeSet"
        Dim tabella As DataTable = Me.Tables.Add("OpeAlunni")
        Dim colonnaID As DataColumn = tabella.Columns.Add("ID", GetType(Integer))
        colonnaID.AutoIncrement = True
        tabella.PrimaryKey = New DataColumn() {colonnaID}
        tabella.Columns.Add("Classe", GetType(Integer))
        tabella.Columns.Add("Cognome", GetType(String)).MaxLength = 50
        tabella.Columns.Add("Nome", GetType(String)).MaxLength = 50
        For i As Integer = 1 To 10
            tabella.Columns.Add("item" & i, GetType(Boolean)).DefaultValue = False
        Next
    End Sub
End Class
