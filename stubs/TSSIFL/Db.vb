' Stand-in for TSSIFL.Db of the maker's library, which can't be had: the application database
' through System.Data.SQLite. DbPwd is kept but not applied, as this SQLite build has no
' encryption. Each call opens its own connection (WAL journal, busy timeout), so the UI thread
' and both worker threads can use one SQLiteService at the same time.
Imports System.Data.SQLite

Namespace TSSIFL.Db
    Public Class SQLiteService
        Public Property DbFile As String = String.Empty
        Public Property DbPwd As String = String.Empty
        Private _connStr As String

        Public Function Connect() As Boolean
            Dim path As String = DbFile.Replace("\", "/")
            If Not File.Exists(path) Then Return False
            Try
                _connStr = "Data Source=" & path
                Using conn As SQLiteConnection = Open(), cmd As New SQLiteCommand("PRAGMA journal_mode=WAL; SELECT COUNT(*) FROM sqlite_master", conn)
                    cmd.ExecuteScalar()
                End Using
                Return True
            Catch ex As Exception
                _connStr = Nothing
                Return False
            End Try
        End Function

        Public Sub Disconnect()
            _connStr = Nothing
        End Sub

        Private Function Open() As SQLiteConnection
            If _connStr Is Nothing Then Throw New InvalidOperationException("The database is not connected.")
            Dim conn As New SQLiteConnection(_connStr)
            conn.Open()
            Using cmd As New SQLiteCommand("PRAGMA busy_timeout = 30000", conn)
                cmd.ExecuteNonQuery()
            End Using
            Return conn
        End Function

        ' The reader owns its connection, which closes with it. Values given are the statement's
        ' parameters @p0, @p1, ...
        Public Function RetrieveSet(ByVal sql As String, ByVal ParamArray values() As Object) As SQLiteDataReader
            Dim conn As SQLiteConnection = Open()
            Try
                Return Command(conn, sql, values).ExecuteReader(CommandBehavior.CloseConnection)
            Catch
                conn.Dispose()
                Throw
            End Try
        End Function

        Public Function Retrieve1V(ByVal sql As String, ByVal ParamArray values() As Object) As String
            Using conn As SQLiteConnection = Open(), cmd As SQLiteCommand = Command(conn, sql, values)
                Dim v As Object = cmd.ExecuteScalar()
                If v Is Nothing OrElse IsDBNull(v) Then Return String.Empty
                Return v.ToString()
            End Using
        End Function

        Public Sub Modify(ByVal sql As String, ByVal ParamArray values() As Object)
            Using conn As SQLiteConnection = Open(), cmd As SQLiteCommand = Command(conn, sql, values)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Function Count(ByVal table As String, Optional ByVal where As String = "") As Integer
            Return CInt(Retrieve1V("SELECT COUNT(*) FROM " & table & If(where.Trim.Length > 0, " WHERE " & where, "")))
        End Function

        Private Shared Function Command(ByVal conn As SQLiteConnection, ByVal sql As String, ByVal values() As Object) As SQLiteCommand
            Dim cmd As New SQLiteCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd
        End Function
    End Class
End Namespace
