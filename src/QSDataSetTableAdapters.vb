Option Strict Off
Option Explicit On

Namespace QSDataSetTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.ComponentModel.ToolboxItem(True), _
     Global.System.ComponentModel.DataObjectAttribute(True)> _
    Partial Public Class HiddenTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Created on first read of Connection and then shared by every command this adapter
        ''' builds; each ExecuteNonQuery and ExecuteScalar opens it and closes it again, so it is
        ''' closed between calls.
        ''' </summary>
        Private _connection As Global.System.Data.OleDb.OleDbConnection

        ''' <summary>
        ''' When True, Fill empties the table before loading, so the table holds exactly the rows
        ''' read; when False, the rows read are added after the ones already there.
        ''' </summary>
        Private _clearBeforeFill As Boolean

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            ' Every Fill replaces the table's contents unless a caller turns this off.
            Me.ClearBeforeFill = True
        End Sub

        ''' <summary>
        ''' Made on first use, so it takes the QSConnectionString that InitApp sets after the main
        ''' form has created this adapter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend ReadOnly Property Connection() As Global.System.Data.OleDb.OleDbConnection
            Get
                ' Only the first read builds the connection, so a connection string changed after
                ' that is not picked up by this adapter.
                If (Me._connection Is Nothing) Then
                    Me._connection = New Global.System.Data.OleDb.OleDbConnection(My.Settings.QSConnectionString)
                End If
                Return Me._connection
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        ''' <summary>
        ''' Jet binds the ? markers by position, so the values follow the order of the markers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function NewCommand(ByVal commandText As String, ByVal ParamArray values() As Object) As Global.System.Data.OleDb.OleDbCommand
            ' The command is bound to the shared connection but not opened here; the caller opens
            ' it.
            Dim command As New Global.System.Data.OleDb.OleDbCommand(commandText, Me.Connection)
            For Each value As Object In values
                ' With no values the command has no parameters, which is what the statements
                ' without ? markers need.
                command.Parameters.AddWithValue("?", value)
            Next
            Return command
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function ExecuteNonQuery(ByVal commandText As String, ByVal ParamArray values() As Object) As Integer
            Dim command As Global.System.Data.OleDb.OleDbCommand = Me.NewCommand(commandText, values)
            ' Open comes before Try, so if opening fails there is nothing to close; once open,
            ' Finally closes the connection even when the statement throws, leaving it closed for
            ' the next call.
            Me.Connection.Open()
            Try
                Return command.ExecuteNonQuery()
            Finally
                Me.Connection.Close()
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function ExecuteScalar(ByVal commandText As String, ByVal ParamArray values() As Object) As Object
            Dim command As Global.System.Data.OleDb.OleDbCommand = Me.NewCommand(commandText, values)
            Me.Connection.Open()
            Try
                ' Returns the first column of the first row, or Nothing when the query yields no
                ' row.
                Return command.ExecuteScalar()
            Finally
                Me.Connection.Close()
            End Try
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function Fill(ByVal dataTable As QSDataSet.HiddenDataTable) As Integer
            ' The brackets quote the Password column name, and ORDER BY QSID lists the rows from
            ' the lowest QSID up.
            Dim adapter As New Global.System.Data.OleDb.OleDbDataAdapter(Me.NewCommand("SELECT PathName, FileName, [Password], OrigAtt, QSID FROM Hidden ORDER BY QSID"))
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            ' Returns the number of rows this Fill added, not the table's total.
            Return adapter.Fill(dataTable)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function CountHidden() As Integer
            ' COUNT(*) always yields one row, so an empty table gives 0.
            Return CInt(Me.ExecuteScalar("SELECT COUNT(*) FROM Hidden"))
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function DeleteAllQuery() As Integer
            ' Returns how many rows were removed, 0 on an empty table.
            Return Me.ExecuteNonQuery("DELETE FROM Hidden")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function InsertHidden(ByVal QSID As Short, ByVal PathName As String, ByVal FileName As String, ByVal Password As String, ByVal OrigAtt As Short) As Integer
            ' QSID comes from the caller rather than from the database, and the five values follow
            ' the order of the column list.
            Return Me.ExecuteNonQuery("INSERT INTO Hidden (QSID, PathName, FileName, [Password], OrigAtt) VALUES (?, ?, ?, ?, ?)", QSID, PathName, FileName, Password, OrigAtt)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetMaxQSID() As Integer
            ' MAX over an empty table yields DBNull, which CInt cannot convert, so this throws
            ' when no rows exist; GetRows returns Nothing in that case instead.
            Return CInt(Me.ExecuteScalar("SELECT MAX(QSID) FROM Hidden"))
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetMaxFolder(ByVal QSID As Integer) As String
            ' With no row for that QSID, ExecuteScalar returns Nothing and CStr passes it on as
            ' Nothing.
            Return CStr(Me.ExecuteScalar("SELECT PathName FROM Hidden WHERE QSID = ?", QSID))
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetMaxFile(ByVal QSID As Integer) As String
            Return CStr(Me.ExecuteScalar("SELECT FileName FROM Hidden WHERE QSID = ?", QSID))
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetMaxOrigAtt(ByVal QSID As Integer) As Short
            ' A missing row gives Nothing, which CShort turns into 0.
            Return CShort(Me.ExecuteScalar("SELECT OrigAtt FROM Hidden WHERE QSID = ?", QSID))
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function DeleteHidden(ByVal QSID As Integer) As Integer
            ' Returns the number of rows removed, 0 when no row has that QSID.
            Return Me.ExecuteNonQuery("DELETE FROM Hidden WHERE QSID = ?", QSID)
        End Function

        ''' <summary>
        ''' The QSID of the newest row: SaveHidden reads it back after its insert to name the row's
        ''' registry key. Nothing while the table is empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetRows() As Global.System.Nullable(Of Integer)
            Dim value As Object = Me.ExecuteScalar("SELECT MAX(QSID) FROM Hidden")
            ' MAX yields one row even on an empty table, and that row holds DBNull, so DBNull
            ' rather than Nothing marks the empty case.
            If (value Is Global.System.DBNull.Value) Then
                Return New Global.System.Nullable(Of Integer)()
            End If
            ' For example, rows with QSID 1, 2 and 5 give 5, so gaps left by deletions don't lower
            ' it.
            Return New Global.System.Nullable(Of Integer)(CInt(value))
        End Function
    End Class
End Namespace
