' IMailing implementation that sends nothing: Mail only shows a message box naming the address and
' always returns True.
Imports System.Net.Mail
Imports System.Windows.Forms
''' <summary>
''' Mail system base on postal
''' </summary>
Public Class PostalSystem
    Implements IMailing
    Public Function Mail(ByVal addr As String, ByVal content As String) As Boolean Implements IMailing.Mail
        MessageBox.Show("I have post a letter to " & addr & "!" & vbNewLine)
        Return True
    End Function
End Class
