Imports System.Data.Common
Imports System.IO
Public Class ConnectionsAccess
    ''' <summary>
    ''' The connection string of My.Settings.VikingConnectionString, its provider kept, for the
    ''' Access file of this name in the program's folder.
    ''' </summary>
    Public Shared Function BuildConnectionString(fileName As String) As String
        Dim builder As New DbConnectionStringBuilder()
        builder.ConnectionString = My.Settings.VikingConnectionString
        builder("Data Source") = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, fileName)
        Return builder.ConnectionString
    End Function
End Class
