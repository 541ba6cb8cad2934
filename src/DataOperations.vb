' Runs a query text through OleDb against the database file named at construction, and fills a
' fresh table with the returned rows on each call.
Imports System.Data.OleDb
Public Class DataOperations
    Private fileName As String = ""
    Public Sub New(databaseFileName As String)
        fileName = databaseFileName
        CustomerTable = New DataTable
    End Sub
    Public Property CustomerTable As DataTable
    Public Function Exec_sql(sql_str As String) As DataTable
        Using conn As New OleDbConnection()
            conn.ConnectionString = ConnectionsAccess.BuildConnectionString(fileName)
            Dim dt As New DataTable()
            Try
                Dim da As New OleDbDataAdapter(sql_str, conn)
                da.Fill(dt)
            Catch ex As Exception
                ' On any failure the message appears in a dialog and Nothing is returned, so
                ' callers must check the result before using it.
                MessageBox.Show(ex.Message)
                Return Nothing
            End Try
            Return dt
        End Using
    End Function
End Class
