Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Lists and adds the customers of the web API with the account's api_key.
''' </summary>
Public Class ClsCustomer

    ''' <summary>
    ''' The customers of the account, or only the one whose vendor_id is customerId ("-1" for all).
    ''' </summary>
    Public Function GetCustomer(apiKey As String, customerId As String) As DataTable
        Dim dt As New DataTable
        For Each col In {"vendor_id", "first_name", "last_name", "Name", "email", "phone_no", "address"}
            dt.Columns.Add(col)
        Next
        Using client As New WebClient With {.Encoding = Encoding.UTF8}
            Dim json = JObject.Parse(client.DownloadString(Resolve("https://api.yelo.red/open/customer/view?api_key=" & Uri.EscapeDataString(apiKey))))
            For Each item As JObject In json("data")
                If customerId <> "-1" AndAlso item("vendor_id").ToString() <> customerId Then Continue For
                dt.Rows.Add(item("vendor_id"), item("first_name"), item("last_name"), item("Name"), item("email"), item("phone_no"), item("address"))
            Next
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Adds a customer through the endpoint; returns the API's answer as a JObject, its refusal
    ''' (an error status, such as 400 for a customer without a name) too.
    ''' </summary>
    Public Function POSTCustomer(endpoint As String, apiKey As String, firstName As String, lastName As String, email As String, phone As String, password As String) As Object
        Dim body As New JObject From {{"api_key", apiKey}, {"first_name", firstName}, {"last_name", lastName}, {"email", email}, {"phone_no", phone}, {"password", password}}
        Using client As New WebClient With {.Encoding = Encoding.UTF8}
            client.Headers(HttpRequestHeader.ContentType) = "application/json"
            Try
                Return JObject.Parse(client.UploadString(Resolve(endpoint), body.ToString(Formatting.None)))
            Catch ex As WebException When ex.Response IsNot Nothing
                Using reader As New IO.StreamReader(ex.Response.GetResponseStream())
                    Return JObject.Parse(reader.ReadToEnd())
                End Using
            End Try
        End Using
    End Function

End Class
