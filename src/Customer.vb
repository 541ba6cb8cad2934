''' <summary>
''' Holds one customer's fields and builds SQL text for the Customers table, but does not run it;
''' the text goes elsewhere to be run. An MD5 value of the name followed by the mail identifies a
''' customer. Only the two constructors that take a mail compute it.
''' </summary>
Public Class Customer
    Private Const TABLE_NAME = "Customers"
    Private md5_key As String
    Private sql_str As String
    Private _name, _sal, _addr, _mail, _pur As String

    Public Sub New(name As String, sal As String, addr As String, mail As String, pur As String)
        _name = name
        _sal = sal
        _addr = addr
        _mail = mail
        _pur = pur
        md5_key = MD5.Md5_hash(name & mail)
    End Sub
    Public Sub New(name As String, addr As String, mail As String)
        _name = name
        _addr = addr
        _mail = mail
        md5_key = MD5.Md5_hash(name & mail)
    End Sub
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Only the name is set here, so this form fits SearchByName; Add and IsExsiting would write an
    ''' empty md5 value.
    ''' </summary>
    Public Sub New(name As String)
        _name = name
    End Sub
    Public ReadOnly Property Name As String
        Get
            Return _name
        End Get
    End Property
    Public ReadOnly Property Sal As String
        Get
            Return _sal
        End Get
    End Property
    Public ReadOnly Property Addr As String
        Get
            Return _addr
        End Get
    End Property
    Public ReadOnly Property Mail As String
        Get
            Return _mail
        End Get
    End Property

    Public ReadOnly Property Pur As String
        Get
            Return _pur
        End Get
    End Property
    ''' <summary>
    ''' Doubles each single quote so a value fits inside a quoted SQL literal, e.g. it's becomes
    ''' it''s; Nothing stays Nothing and joins as empty text.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return Nothing
        Return value.Replace("'", "''")
    End Function
    Public Function Add() As String
        Return "INSERT INTO  " + TABLE_NAME + vbCrLf +
"            (" + vbCrLf +
"                name," + vbCrLf +
"                sal," + vbCrLf +
"                addr," + vbCrLf +
"                mail," + vbCrLf +
"                pur," + vbCrLf +
"                md5" + vbCrLf +
"            )  " + vbCrLf +
"            VALUES " + vbCrLf +
"            ('" + SqlText(Me.Name) + "','" + SqlText(Sal) + "','" + SqlText(Addr) + "','" + SqlText(Mail) + "','" + SqlText(Pur) + "','" + md5_key + "');"
    End Function
    ''' <summary>
    ''' Matches rows on the stored MD5 value, so two customers with the same name and mail count as
    ''' one record.
    ''' </summary>
    Public Function IsExsiting() As String
        Return "select * from " + TABLE_NAME + " where md5='" + md5_key + "';"
    End Function
    Public Function GetAll() As String
        Return "select * from " + TABLE_NAME + ";"
    End Function
    Public Function SearchByName() As String
        Return "select top 1 * from " + TABLE_NAME + " where name='" + SqlText(Me.Name) + "';"
    End Function
End Class
