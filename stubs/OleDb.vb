' Stand-in for the Jet OLE DB provider, which Mono lacks (its System.Data.OleDb throws
' NotImplementedException). Compiled into the program, these classes take the place of
' System.Data.OleDb's and hand the SQL on to SQLite through Mono.Data.Sqlite, so QS.dll is an
' SQLite file. Only the members that HiddenTableAdapter calls are here.

Namespace Global.System.Data.OleDb

    Public Class OleDbException
        Inherits Global.System.Data.Common.DbException

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class OleDbConnection
        Friend ReadOnly SqliteConnection As Global.Mono.Data.Sqlite.SqliteConnection
        Private ReadOnly dataSource As String

        ''' <summary>
        ''' Reads Data Source from a Jet connection string; a Windows path's \ is read as /.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Dim builder As New Global.System.Data.Common.DbConnectionStringBuilder()
            builder.ConnectionString = connectionString
            If builder.ContainsKey("Data Source") Then
                dataSource = CStr(builder("Data Source")).Trim().Replace("\", "/")
            Else
                dataSource = ""
            End If
            SqliteConnection = New Global.Mono.Data.Sqlite.SqliteConnection("Data Source=" & dataSource & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            ' Jet opens no database that is not there, where SQLite would make an empty one.
            If Not Global.System.IO.File.Exists(dataSource) Then
                Throw New OleDbException("Could not find file '" & dataSource & "'.")
            End If
            SqliteConnection.Open()
        End Sub

        Public Sub Close()
            SqliteConnection.Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly parameters As Global.Mono.Data.Sqlite.SqliteParameterCollection

        Friend Sub New(ByVal parameters As Global.Mono.Data.Sqlite.SqliteParameterCollection)
            Me.parameters = parameters
        End Sub

        ''' <summary>
        ''' As with Jet, the name is not used: each value fills the next ? marker.
        ''' </summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Dim parameter As New Global.Mono.Data.Sqlite.SqliteParameter()
            parameter.Value = value
            parameters.Add(parameter)
        End Sub
    End Class

    Public Class OleDbCommand
        Friend ReadOnly SqliteCommand As Global.Mono.Data.Sqlite.SqliteCommand
        Private ReadOnly _parameters As OleDbParameterCollection

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            SqliteCommand = New Global.Mono.Data.Sqlite.SqliteCommand(commandText, connection.SqliteConnection)
            _parameters = New OleDbParameterCollection(SqliteCommand.Parameters)
        End Sub

        Public ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return SqliteCommand.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return SqliteCommand.ExecuteScalar()
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly selectCommand As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.selectCommand = selectCommand
        End Sub

        Public Function Fill(ByVal dataTable As Global.System.Data.DataTable) As Integer
            Return New Global.Mono.Data.Sqlite.SqliteDataAdapter(selectCommand.SqliteCommand).Fill(dataTable)
        End Function
    End Class
End Namespace
