Imports System.Configuration

''' <summary>
''' Where the web API calls go. The addresses that the callers name keep their path and query, and
''' the scheme, host and port come from the appSettings key "ApiHost" of the program's .config file
''' (this machine, http://127.0.0.1:5080, when the key is not set).
''' </summary>
Public Module ApiAddress

    Public Function Resolve(url As String) As String
        Dim host As String = ConfigurationManager.AppSettings("ApiHost")
        If String.IsNullOrEmpty(host) Then host = "http://127.0.0.1:5080"
        Return New Uri(New Uri(host), New Uri(url).PathAndQuery).ToString()
    End Function

End Module
