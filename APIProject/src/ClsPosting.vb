Imports System.Net
Imports System.Text
Imports Newtonsoft.Json

''' <summary>
''' Posts a table of rows as JSON to the cloud server.
''' </summary>
Public Class ClsPosting

    ''' <summary>
    ''' Returns the server's answer as text, {"success":true} when it took the rows.
    ''' </summary>
    Public Function POSTData(url As String, dt As DataTable) As Object
        Using client As New WebClient With {.Encoding = Encoding.UTF8}
            client.Headers(HttpRequestHeader.ContentType) = "application/json"
            Return client.UploadString(Resolve(url), JsonConvert.SerializeObject(dt))
        End Using
    End Function

End Class
