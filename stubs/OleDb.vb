' Stand-in for System.Data.OleDb under Mono, where it is not implemented: the Jet database becomes a SQLite file, worked through Mono.Data.Sqlite.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Each type carries the DbType that SQLite binds it as.
    ''' </summary>
    Public Enum OleDbType
        [Integer] = DbType.Int32
        [Boolean] = DbType.Boolean
        VarWChar = DbType.String
    End Enum

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend Sqlite As SqliteConnection

        ''' <summary>
        ''' Opens the Data Source file, read with / for \ and relative to the working directory. A new
        ''' file gets the OpeAlunni table.
        ''' </summary>
        Public Sub Open()
            Dim parti As New DbConnectionStringBuilder()
            parti.ConnectionString = ConnectionString
            Dim file As String = CStr(parti("Data Source")).Replace("\", "/")
            Dim nuovo As Boolean = Not IO.File.Exists(file)
            Sqlite = New SqliteConnection("Data Source=" & file)
            Sqlite.Open()
            If nuovo Then
                Using crea As New SqliteCommand("CREATE TABLE OpeAlunni (ID INTEGER PRIMARY KEY AUTOINCREMENT, Classe INTEGER, Cognome VARCHAR(50), Nome VARCHAR(50), " & _
                    "item1 BOOLEAN, item2 BOOLEAN, item3 BOOLEAN, item4 BOOLEAN, item5 BOOLEAN, item6 BOOLEAN, item7 BOOLEAN, item8 BOOLEAN, item9 BOOLEAN, item10 BOOLEAN)", Sqlite)
                    crea.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Sub Close()
            If Not Sqlite Is Nothing Then Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New List(Of OleDbParameter)

        ''' <summary>
        ''' The same SQL on the open SQLite connection. Its ? markers bind by position, as in OLE DB, so
        ''' the parameters go over unnamed and in order.
        ''' </summary>
        Friend Function Sqlite() As SqliteCommand
            Dim comando As New SqliteCommand(CommandText, Connection.Sqlite)
            For Each p As OleDbParameter In Parameters
                comando.Parameters.Add(New SqliteParameter(CType(p.Tipo, DbType), p.SourceColumn, p.SourceVersion))
            Next
            Return comando
        End Function
    End Class

    Public Class OleDbParameter
        Friend Tipo As OleDbType
        Friend SourceColumn As String
        Friend SourceVersion As DataRowVersion

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal sourceColumn As String)
            Me.New(name, dataType, size, ParameterDirection.Input, True, 0, 0, sourceColumn, DataRowVersion.Current, Nothing)
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal isNullable As Boolean, _
                       ByVal precision As Byte, ByVal scale As Byte, ByVal sourceColumn As String, ByVal sourceVersion As DataRowVersion, ByVal value As Object)
            Tipo = dataType
            Me.SourceColumn = sourceColumn
            Me.SourceVersion = sourceVersion
        End Sub
    End Class

    ''' <summary>
    ''' Fill and Update go through a SQLite adapter, which sets each parameter from its SourceColumn and
    ''' SourceVersion and raises DBConcurrencyException when a row matches nothing.
    ''' </summary>
    Public Class OleDbDataAdapter
        Private ReadOnly adattatore As New SqliteDataAdapter()
        Public Property SelectCommand As OleDbCommand
        Public Property InsertCommand As OleDbCommand
        Public Property UpdateCommand As OleDbCommand
        Public Property DeleteCommand As OleDbCommand

        Public ReadOnly Property TableMappings As DataTableMappingCollection
            Get
                Return adattatore.TableMappings
            End Get
        End Property

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            adattatore.SelectCommand = SelectCommand.Sqlite()
            Return adattatore.Fill(dataSet)
        End Function

        Public Function Update(ByVal dataSet As DataSet) As Integer
            adattatore.InsertCommand = InsertCommand.Sqlite()
            adattatore.UpdateCommand = UpdateCommand.Sqlite()
            adattatore.DeleteCommand = DeleteCommand.Sqlite()
            Return adattatore.Update(dataSet)
        End Function
    End Class

End Namespace
