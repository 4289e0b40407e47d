''' <summary>
''' Carries one log record: request and response text, an integer status, the execution time and its
''' duration.
''' </summary>
Public Class LogDTO

    Public Property IntegrationTitle As String

    Public Property Request As String

    Public Property Response As String

    Public Property Status As Integer

    Public Property ExecutionTime As DateTime

    Public Property ExecutionDuration As Integer

End Class
