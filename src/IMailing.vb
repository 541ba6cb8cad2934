''' <summary>
''' Contract for sending text content to an address, returning a Boolean result.
''' </summary>
Public Interface IMailing
    Function Mail(ByVal addr As String, ByVal content As String) As Boolean
End Interface
