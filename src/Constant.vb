''' <summary>
''' Returns the customer's name and address joined by a semicolon, captured once at construction.
''' </summary>
Public Class Constant
    Implements TemplateComponent
    Private addr As String
    Sub New(cus As Customer)
        addr = cus.Name & ";" & cus.Addr
    End Sub

    Public Function StringFor() As String Implements TemplateComponent.StringFor
        Return addr
    End Function
End Class
