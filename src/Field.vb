''' <summary>
''' Returns the customer's mail, captured at construction, as this component's string.
''' </summary>
Public Class Field
    Implements TemplateComponent
    Private addr As String
    Sub New(cus As Customer)
        addr = cus.Mail
    End Sub

    Public Function StringFor() As String Implements TemplateComponent.StringFor
        Return addr
    End Function
End Class
