''' <summary>
''' One payment-terminal integration of a sales point, as stored in the Integration table of the
''' MassIntegrationDb database. Settings and Links hold JSON text that was serialized once more as a
''' JSON string.
''' </summary>
Public Class DALDTO

    Public Property Id As Integer

    Public Property Title As String

    Public Property BaseURL As String

    Public Property Settings As String

    Public Property Links As String

    Public Property Type As IntegrationEnum

    Public Property RequestType As RequestType

    Public Property IsActive As Boolean

End Class
