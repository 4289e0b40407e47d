''' <summary>
''' Result handed back to the caller, holding checkout data, an outcome status and a failure
''' message.
''' </summary>
Public Class IntegrationResponse
    Public Property data As SumUpCheckoutResponse
    Public Property status As SumUpResponseEnum
    Public Property error_message As String
End Class
