' Sends content as a plain-text email through an SMTP server, implementing IMailing. Mail builds a
' fresh client and message on each call, configures the server from application settings, and
' sends synchronously. It then shows a confirmation box and returns True. A failed send throws
' instead of returning False.
Imports System.Net.Mail
Imports System.Net
Imports System.Windows.Forms
Imports System.ComponentModel
''' <summary>
''' Mail system base on smtp
''' </summary>
Public Class SMTP
    Implements IMailing
    ''' <summary>
    ''' Shared, so every instance's MailSent property reads and writes this one value.
    ''' </summary>
    Private Shared _mailSent As Boolean
    Public Property MailSent() As Boolean
        Get
            Return _mailSent
        End Get
        Set(ByVal value As Boolean)
            _mailSent = value
        End Set
    End Property

    Public Function Mail(ByVal addr As String, ByVal content As String) As Boolean Implements IMailing.Mail
        Dim Smtp_Server As New SmtpClient
        Dim t_e_mail As New MailMessage


        'Below is my settings about mail system
        Smtp_Server.UseDefaultCredentials = False
        Smtp_Server.Credentials = New Net.NetworkCredential("sender@mail.example", My.Settings.SmtpPassword)
        Smtp_Server.Port = My.Settings.SmtpPort
        Smtp_Server.EnableSsl = My.Settings.SmtpEnableSsl
        Smtp_Server.Host = My.Settings.SmtpHost

        t_e_mail.From = New MailAddress("sender@mail.example")
        t_e_mail.To.Add(addr)
        t_e_mail.Subject = "Viking"
        t_e_mail.IsBodyHtml = False
        t_e_mail.Body = content
        ' Finally disposes both objects even when Send throws. The exception still propagates,
        ' skipping the confirmation box and the True result.
        Try
            Smtp_Server.Send(t_e_mail)
        Finally
            Smtp_Server.Dispose()
            t_e_mail.Dispose()
        End Try
        MessageBox.Show("I have smtp a letter to " & addr & "!" & vbNewLine)
        Return True
    End Function

    Private Shared Sub SendCompletedCallback(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        _mailSent = True
    End Sub
End Class
