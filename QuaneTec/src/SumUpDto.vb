''' <summary>
''' OAuth token reply from SumUp's token endpoint. GenerateToken returns an empty one on failure.
''' </summary>
Public Class SumUpDto
    Public Property access_token As String
    Public Property token_type As String
    Public Property expires_in As Long
    Public Property refresh_token As String
End Class
