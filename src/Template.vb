''' <summary>
''' The class used to manage mail template
''' </summary>
Public Class Template
    Private Const TABLE_NAME As String = "templates"
    Private name As String
    Private content As String
    Private md5Hash As String

    '-------------------------Building blocks---------------------------------

    Private Const FLAG_NAME As String = "<%name%>"
    Private Const FLAG_SAL As String = "<%sal%>"
    Private Const FLAG_ADDR As String = "<%addr%>"
    Private Const FLAG_MAIL As String = "<%mail%>"
    Private Const FLAG_PUR As String = "<%pur%>"

    '----------------------Constructor--------------------------
    Public Sub New(ByVal name As String, ByVal content As String)
        Me.name = name
        Me.content = content
        ' Templates are matched by a hash of their name only, so two templates with the same name
        ' but different content count as the same.
        Me.md5Hash = MD5.Md5_hash(name)
    End Sub

    ''' <summary>
    ''' Leaves name, content and md5Hash as Nothing, so Check and Parser throw on this instance.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal name As String)
        Me.name = name
        Me.md5Hash = MD5.Md5_hash(name)
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a SQL string literal, e.g. O'Brien becomes
    ''' O''Brien. Nothing stays Nothing and joins as empty text.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return Nothing
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Add the template to Database, use name to prevent the same template added twice
    ''' </summary>
    ''' <returns> 
    ''' The detailed operation, will be added to database
    ''' </returns>
    Public Function Add() As String
        ' md5Hash holds only hex digits, so it is not escaped.
        Return "INSERT INTO " & TABLE_NAME & "
                    (
                        tempname,
                        content,
                        md5
                    )  
                    VALUES 
                    ('" & SqlText(name) & "','" & SqlText(content) & "','" & md5Hash & "');"
    End Function


    ''' <summary>
    ''' Check whther the same name template has been added into the database,
    ''' return a sql order to Database
    ''' </summary>
    ''' <returns>
    ''' A Sql order to Database
    ''' </returns>
    Public Function IsExsiting() As String
        ' Looks up by md5 rather than tempname, following the name-hash rule above.
        Return "select * from templates where md5='" & md5Hash & "';"
    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Check the template validity

    ''' <summary>
    ''' Check whther the import template is valid, it must contains name,
    ''' purpose, and sal.
    ''' </summary>
    ''' <returns>
    ''' True: the template is valid.
    ''' False: the template is invalid because of lack of essential blocks.
    ''' </returns>
    Public Function Check() As Boolean
        ' All three flags are required, while addr and mail are optional. And evaluates every
        ' operand, and Nothing content throws.
        Return content.Contains(FLAG_NAME) And content.Contains(FLAG_PUR) And content.Contains(FLAG_SAL)
    End Function

    ''' <summary>
    ''' Parser the template just for printing on UI.
    ''' </summary>
    ''' <param name="cus">
    ''' The Coustomer used to print on UI
    ''' </param>
    ''' <returns>
    ''' A string used for UI.
    ''' </returns>
    ''' <remarks>
    ''' If UI wants to print, this parser must be done
    ''' </remarks>
    Public Function Parser(ByVal cus As Customer) As String
        ' Replaces every occurrence. The addr and mail flags are left in the text.
        Dim a As String = content.Replace(FLAG_NAME, cus.Name)
        a = a.Replace(FLAG_SAL, cus.Sal)
        a = a.Replace(FLAG_PUR, cus.Pur)
        Return a
    End Function

    Public Function Stringfor(ByVal str As TemplateComponent) As String
        Return str.StringFor()
    End Function


    Public Function GetAll() As String
        Return "select * from templates;"
    End Function

    Public Function SearchByName() As String
        ' top 1 returns a single row even when several templates share a name.
        Return "select top 1 * from templates where tempname='" & SqlText(name) & "';"
    End Function

End Class

Public Interface TemplateComponent
    Function StringFor() As String
End Interface
