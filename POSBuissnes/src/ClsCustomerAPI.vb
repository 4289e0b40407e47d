' Posts authorization and token requests to a remote payment API as JSON. Each public method fills
' one nested request class, serializes it with Newtonsoft.Json into UTF-8 bytes and hands them to
' SendRequest, which writes them with WebRequest and reads back the whole response as text. Any
' exception there yields Nothing, so callers see failure only as a null result.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Text
Imports System.IO
Imports System.Web
Imports System.Net

Public Class ClsCustomerAPI
    Dim AllData As New DataTable
    Dim CustData As New DataTable

    ''' <summary>
    ''' Fields serialize under their own names; scope keeps its "payments" default because it is
    ''' never set below.
    ''' </summary>
    Public Class _Request_Authorization_From_users
        Public response_type As String = "code"
        Public client_id As String
        Public redirect_uri As String
        Public scope As String = "payments"
        Public state As String = "payments"
    End Class
    ''' <summary>
    ''' Member names become the grant_type text through ToString, so renaming a member changes what
    ''' is sent.
    ''' </summary>
    Public Enum _grant_type
        authorization_code
        refresh_token
    End Enum
    Public Class _Generate_token
        ''' <summary>
        ''' Always replaced by the enum name, e.g. _grant_type.refresh_token sends "refresh_token".
        ''' </summary>
        Public grant_type As String = "code"
        Public client_id As String
        Public client_secret As String
        Public code As String
        Public refresh_token As String
    End Class
    ''' <summary>
    ''' Returns the response text, or Nothing on failure; the return type is undeclared, so callers
    ''' receive an Object.
    ''' </summary>
    Public Function Request_Authorization_From_users(ByVal _response_type As String, ByVal _client_id As String, ByVal _redirect_uri As String, ByVal _state As String)
        Dim sec As _Request_Authorization_From_users = New _Request_Authorization_From_users
        sec.response_type = _response_type
        sec.client_id = _client_id
        sec.redirect_uri = _redirect_uri
        sec.state = _state

        Dim Client As HttpClient = New HttpClient()
        ' Applies to the whole process and must be set before SendRequest opens the connection.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim SerializedData As String = JsonConvert.SerializeObject(sec)
        Dim Content As StringContent = New StringContent(SerializedData, Encoding.UTF8, "application/json")
        ' Bytes are needed because SendRequest writes raw data and uses their count as
        ' ContentLength.
        Dim _Config As Byte() = Encoding.UTF8.GetBytes(SerializedData)
        Dim uri As String = "https://api.sumup.com/authorize"
        Dim ResultRequest As String = SendRequest(New Uri(uri), _Config, "application/json", "POST")
        Request_Authorization_From_users = ResultRequest


    End Function
    Public Function Generate_token(_grant_type As _grant_type, ByVal _client_id As String, ByVal _client_secret As String,
                                                       ByVal _code As String, ByVal _refresh_token As String) As Boolean
        Dim sec As _Generate_token = New _Generate_token
        sec.grant_type = _grant_type.ToString()
        sec.client_id = _client_id
        sec.client_secret = _client_secret
        sec.code = _code
        sec.refresh_token = _refresh_token


        Dim Client As HttpClient = New HttpClient()
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim SerializedData As String = JsonConvert.SerializeObject(sec)
        Dim Content As StringContent = New StringContent(SerializedData, Encoding.UTF8, "application/json")
        Dim _Config As Byte() = Encoding.UTF8.GetBytes(SerializedData)
        Dim uri As String = "https://api.sumup.com/token"
        Dim ResultRequest As String = SendRequest(New Uri(uri), _Config, "application/json", "POST")
        ' Only the presence of a response counts; the body is discarded, so True means the POST
        ' finished without an exception.
        If ResultRequest IsNot Nothing Then
            Generate_token = True
        Else
            Generate_token = False
        End If


    End Function
    ''' <summary>
    ''' Any exception, including a WebException from an error HTTP status, leaves the result at
    ''' Nothing.
    ''' </summary>
    Private Function SendRequest(ByVal uri As Uri, ByVal jsonDataBytes As Byte(), ByVal contentType As String, ByVal method As String) As String
        Dim responseText As String
        Dim _HttpWebRequest As WebRequest = Nothing
        Try
            _HttpWebRequest = WebRequest.Create(uri)
            _HttpWebRequest.ContentLength = jsonDataBytes.Length
            _HttpWebRequest.ContentType = contentType
            _HttpWebRequest.Method = method
            Using _Stream = _HttpWebRequest.GetRequestStream()
                _Stream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
                ' Closing finishes the request body before GetResponse is called.
                _Stream.Close()
                'we are not  checking the response 
                Using _WebResponse = _HttpWebRequest.GetResponse().GetResponseStream()
                    Using _WebSourceStream As StreamReader = New StreamReader(_WebResponse)
                        responseText = _WebSourceStream.ReadToEnd
                    End Using
                End Using
            End Using
            SendRequest = responseText
        Catch ex As Exception
        End Try
    End Function
End Class
