' Stand-in, for where the OS isn't Windows, for the two System.Data.OleDb classes that
' DataOperations uses: there is no Access engine here, and Mono's OleDb is not implemented. The
' SQL goes to SQLite through Mono.Data.Sqlite. The Access file that the connection string names
' is kept as an SQLite file, made from the .sql file of the same name beside it when it isn't
' there yet.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Implements IDisposable
        Private sqlite As SqliteConnection
        Public Property ConnectionString As String

        Friend Function Connection() As SqliteConnection
            If sqlite Is Nothing Then
                Dim builder As New DbConnectionStringBuilder()
                builder.ConnectionString = ConnectionString
                Dim fileName = CStr(builder("Data Source"))
                Dim isNew = Not File.Exists(fileName)
                sqlite = New SqliteConnection("Data Source=" & fileName)
                If isNew Then
                    sqlite.Open()
                    Using schema As New SqliteCommand(File.ReadAllText(Path.ChangeExtension(fileName, ".sql")), sqlite)
                        schema.ExecuteNonQuery()
                    End Using
                    sqlite.Close()
                End If
            End If
            Return sqlite
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If sqlite IsNot Nothing Then sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private adapter As SqliteDataAdapter
        Public Sub New(sql As String, connection As OleDbConnection)
            adapter = New SqliteDataAdapter(sql, connection.Connection())
        End Sub

        Public Function Fill(table As DataTable) As Integer
            Return adapter.Fill(table)
        End Function
    End Class
End Namespace
