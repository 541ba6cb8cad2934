''' <summary>
''' Represents one letter to a customer. Its content comes from a template's Parser or is passed in
''' directly. The class builds SQL text for the Letters table and sends the content through a
''' supplied mailing object. Every constructor except the empty one sets the md5 key from name,
''' address and mail. Generate must run before Add or Send when the content is not passed in.
''' </summary>
Public Class Letter
    Private Const TABLE_NAME = "Letters"
    Private cus As Customer
    Private temp As Template
    ''How to sent the letter
    Private sent_way As IMailing
    ''Where to sent the letter
    Private sent_addr As TemplateComponent
    Private content As String
    Private status As Boolean
    Private md5_key As String
    Public Sub New(cus As Customer, temp As Template, sent_way As IMailing, sent_addr As TemplateComponent)
        Me.cus = cus
        Me.temp = temp
        Me.sent_way = sent_way
        Me.sent_addr = sent_addr
        Me.status = False
        md5_key = MD5.Md5_hash(cus.Name & cus.Addr & cus.Mail)
    End Sub
    Public Sub New(cus As Customer, temp As Template)
        Me.cus = cus
        Me.temp = temp
        Me.status = False
        md5_key = MD5.Md5_hash(cus.Name & cus.Addr & cus.Mail)
    End Sub
    ''' <summary>
    ''' Builds a customer from the raw fields; status stays False, the default for a Boolean field.
    ''' </summary>
    Public Sub New(name As String, addr As String, mail As String, content As String)
        cus = New Customer(name, addr, mail)
        Me.content = content
        md5_key = MD5.Md5_hash(name & addr & mail)
    End Sub
    Public Sub New(cus As Customer, content As String)
        Me.cus = cus
        Me.content = content
        md5_key = MD5.Md5_hash(cus.Name & cus.Addr & cus.Mail)
    End Sub
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Needs temp from a template constructor; it resets status to False because freshly made
    ''' content has not been sent.
    ''' </summary>
    Public Sub Generate()
        status = False
        content = temp.Parser(cus)
    End Sub
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return Nothing
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' status.ToString stores the text True or False, which GetAllUnsent matches against.
    ''' </summary>
    Public Function Add() As String
        Return "INSERT INTO  " + TABLE_NAME + vbCrLf +
"            (" + vbCrLf +
"                name," + vbCrLf +
"                addr," + vbCrLf +
"                mail," + vbCrLf +
"                content," + vbCrLf +
"                status," + vbCrLf +
"                md5" + vbCrLf +
"            )  " + vbCrLf +
"            VALUES " + vbCrLf +
"            ('" + SqlText(cus.Name) + "','" + SqlText(cus.Addr) + "','" + SqlText(cus.Mail) + "','" + SqlText(content) + "','" + status.ToString + "','" + md5_key + "');"
    End Function
    Public Function UpdateStatus(status As Boolean) As String
        Me.status = status
        Return "UPDATE Letters SET status = '" + Me.status.ToString + "' WHERE md5 = '" + md5_key + "';"
    End Function
    ''' <summary>
    ''' Works only after the four-argument constructor, because the other constructors leave
    ''' sent_way and sent_addr unset.
    ''' </summary>
    Public Sub Send()
        sent_way.Mail(sent_addr.StringFor(), content)
    End Sub
    Public Sub Send(sent_way As IMailing, sent_addr As TemplateComponent)
        sent_way.Mail(sent_addr.StringFor(), content)
    End Sub
    Public Function IsExsiting() As String
        Return "select * from Letters where md5='" + md5_key + "';"
    End Function
    Public Function GetAll() As String
        Return "select * from Letters;"
    End Function
    Public Function GetAllUnsent() As String
        Return "select * from Letters where status='False';"
    End Function
End Class
