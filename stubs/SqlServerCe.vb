' Working replacement for SQL Server Compact (System.Data.SqlServerCe), a Windows-only engine that
' can't be had here. It holds only the members ChapFactor calls and hands the work to Mono's
' Mono.Data.Sqlite (over Debian's libsqlite3) on the file that "Data Source=" names, reading "\" as
' the folder separator. The password in the connection string is not enforced. SQL CE's N'...'
' literals are accepted, and every engine error comes out as a SqlCeException with SQLite's message.
Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Implements IDisposable

        Public Property ConnectionString As String
        Friend Sqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>Fails on a missing file, as SQL CE does, instead of creating an empty database.</summary>
        Public Sub Open()
            Dim settings As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim file As String = CStr(settings("Data Source")).Replace("\", "/")
            Sqlite = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = file, .FailIfMissing = True}.ToString())
            SqlCeException.Run(Function()
                                   Sqlite.Open()
                                   Return True
                               End Function)
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class SqlCeParameterCollection
        Private ReadOnly parameters As SqliteParameterCollection

        Friend Sub New(parameters As SqliteParameterCollection)
            Me.parameters = parameters
        End Sub

        Public Sub AddWithValue(parameterName As String, value As Object)
            parameters.AddWithValue(parameterName, value)
        End Sub

        Public Sub Clear()
            parameters.Clear()
        End Sub
    End Class

    Public Class SqlCeCommand
        Private ReadOnly command As New SqliteCommand()

        Public Property CommandText As String
        Public Property CommandType As CommandType = CommandType.Text
        Public Property Connection As SqlCeConnection
        Public ReadOnly Property Parameters As New SqlCeParameterCollection(command.Parameters)

        Public Sub New()
        End Sub

        Public Sub New(commandText As String, connection As SqlCeConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return SqlCeException.Run(Function() ToSqlite().ExecuteNonQuery())
        End Function

        Public Function ExecuteScalar() As Object
            Return SqlCeException.Run(Function() ToSqlite().ExecuteScalar())
        End Function

        ''' <summary>The SQLite command on the open connection, with N'...' turned into '...'.</summary>
        Friend Function ToSqlite() As SqliteCommand
            command.Connection = Connection.Sqlite
            Dim sql As New StringBuilder()
            Dim quoted As Boolean = False
            For i As Integer = 0 To CommandText.Length - 1
                Dim c As Char = CommandText(i)
                If c = "'"c Then
                    quoted = Not quoted
                ElseIf Not quoted AndAlso (c = "N"c OrElse c = "n"c) AndAlso i + 1 < CommandText.Length AndAlso CommandText(i + 1) = "'"c AndAlso
                        (i = 0 OrElse Not (Char.IsLetterOrDigit(CommandText(i - 1)) OrElse CommandText(i - 1) = "_"c)) Then
                    Continue For
                End If
                sql.Append(c)
            Next
            command.CommandText = sql.ToString()
            Return command
        End Function
    End Class

    Public Class SqlCeDataAdapter
        Public Property SelectCommand As SqlCeCommand

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As SqlCeCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Function Fill(dataTable As DataTable) As Integer
            Return Run(Function(adapter) adapter.Fill(dataTable))
        End Function

        Public Function Fill(dataSet As DataSet) As Integer
            Return Run(Function(adapter) adapter.Fill(dataSet))
        End Function

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return Run(Function(adapter) adapter.Fill(dataSet, srcTable))
        End Function

        ''' <summary>Like any data adapter, opens a closed connection for the read and closes it again.</summary>
        Private Function Run(fill As Func(Of SqliteDataAdapter, Integer)) As Integer
            Dim connection As SqlCeConnection = SelectCommand.Connection
            Dim wasClosed As Boolean = connection.Sqlite Is Nothing OrElse connection.Sqlite.State <> ConnectionState.Open
            If wasClosed Then connection.Open()
            Try
                Return SqlCeException.Run(Function() fill(New SqliteDataAdapter(SelectCommand.ToSqlite())))
            Finally
                If wasClosed Then connection.Close()
            End Try
        End Function
    End Class

    Public Class SqlCeException
        Inherits DbException

        ''' <summary>SQL CE's HResult for a broken constraint, such as a duplicate key.</summary>
        Private Const ConstraintViolation As Integer = -2147217873

        Private Sub New(engineError As SqliteException)
            MyBase.New(engineError.Message, engineError)
            If engineError.ErrorCode = SQLiteErrorCode.Constraint Then HResult = ConstraintViolation
        End Sub

        Friend Shared Function Run(Of T)(work As Func(Of T)) As T
            Try
                Return work()
            Catch ex As SqliteException
                Throw New SqlCeException(ex)
            End Try
        End Function
    End Class

End Namespace
