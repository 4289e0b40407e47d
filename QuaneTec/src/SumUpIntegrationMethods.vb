Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Net.WebRequestMethods
Imports System.Text
Imports Microsoft.Web.WebView2.WinForms
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq


Public Class SumUpIntegrationMethods
    ''' <summary>
    ''' Shared payment inputs, process-wide and not per call. They must be set before GenerateCode,
    ''' StartSumUpIntegration or a timer tick reads them, and ValidateInput requires all of them.
    ''' </summary>
    Public Shared Property amount As Decimal
    Public Shared currency As String
    Public Shared email As String
    Public Shared _name As String
    Public Shared number As String
    Public Shared expiryMonth, expiryYear, cvvNumber As String
    ''' <summary>
    ''' StartSumUpIntegration and Timer_tick set fields on this existing instance rather than
    ''' creating one, so it must be assigned before either runs.
    ''' </summary>
    Public Shared sumUpResponse As IntegrationResponse
    ''' <summary>
    ''' Authorization code read by StartSumUpIntegration; GetSumUpCode returns a code but does not
    ''' store it here.
    ''' </summary>
    Public Shared Code As String

    ''' <summary>
    ''' Timer_tick turns this off while a payment runs and back on to retry when no token was
    ''' obtained.
    ''' </summary>
    Private Shared sumUpTimer As Timer
    Public Shared Sub GenerateCode()
        ' If any input is missing the method returns silently and no browser is opened.
        If ValidateInput() Then
            Dim Url As String = $"https://api.sumup.com/authorize?response_type=code&client_id=YOUR_SUMUP_CLIENT_ID&redirect_uri=http://www.pos-vendor.example:5556&scope=payments&state=2cFCsY36y95lFHk4"
            ' The user grants access in the browser and SumUp redirects to redirect_uri with a
            ' code. Nothing in this method captures that code.
            System.Diagnostics.Process.Start(Url)
        End If
    End Sub

    Public Shared Function StartSumUpIntegration() As IntegrationResponse
        Try
            ' The order is fixed: the token authorizes the checkout, and the checkout id plus
            ' token are needed to charge the card.
            Dim token As SumUpDto = GenerateToken(Code)
            Dim checkout As SumUpCheckoutResponse = CheckoutPayment(token, amount, currency, email)
            Dim response As SumUpCheckoutResponse = CompleteCheckoutPaymentAsync(checkout.id, _name, number, expiryMonth, expiryYear, cvvNumber, token.access_token)
            sumUpResponse.data = response
            ' An unpaid result is thrown so the catch below records it. On failure status is left
            ' unchanged and only error_message is set, while data may already hold the unpaid
            ' checkout.
            If Not IsPaid(response) Then
                Throw New Exception("Payment was not completed. Checkout status: " & If(response?.status, "unknown"))
            End If
            sumUpResponse.status = SumUpResponseEnum.Success
            Return sumUpResponse
        Catch ex As Exception
            sumUpResponse.error_message = ex.Message
            Return sumUpResponse
        End Try
    End Function

    Public Shared Function GetSumUpCode() As String
        ' This local shadows the shared Code field, so the value is only returned and the caller
        ' must store it.
        Dim Code As String = ""
        Using wc As WebClient = New WebClient()
        Dim sConstumUpUniqueId As String = System.Configuration.ConfigurationManager.AppSettings("SumUpClientId")
        Dim sCallBackUrl As String = System.Configuration.ConfigurationManager.AppSettings("SumUpRedirectUris")
        Dim sGetCodeUrl As String = System.Configuration.ConfigurationManager.AppSettings("SumUpGetCodeUrl")
        Dim sUrl As String = $"https://api.sumup.com/authorize?response_type=code&client_id={sConstumUpUniqueId}&redirect_uri={sCallBackUrl}&scope=payments&state=2cFCsY36y95lFHk4"
        ' The authorize URL is opened first; its stream is disposed without being read, before the
        ' code URL is fetched.
        Using stream = wc.OpenRead(sUrl)
        Using frtStream = wc.OpenRead(sGetCodeUrl)
        Using data As StreamReader = New StreamReader(frtStream)
        ' Only the first line of the reply is taken as the code, and it is Nothing if the reply is
        ' empty.
        Code = data.ReadLine
        End Using
        End Using
        End Using
        End Using
        Return Code
    End Function
    Public Shared Function GenerateToken(code As String) As SumUpDto
        Try
            Dim clientId As String = System.Configuration.ConfigurationManager.AppSettings("SumUpClientId")
            Dim clientSecret As String = System.Configuration.ConfigurationManager.AppSettings("SumUpClientSecret")
            Dim jsonObject As JObject = New JObject()
            jsonObject.Add("grant_type", "authorization_code")
            jsonObject.Add("client_id", clientId)
            jsonObject.Add("client_secret", clientSecret)
            jsonObject.Add("code", code)

            Dim inputContent As String = jsonObject.ToString
            Dim httpWebRequest As HttpWebRequest = CType(WebRequest.Create("https://api.sumup.com/token"), HttpWebRequest)
            httpWebRequest.ContentType = "application/json"
            httpWebRequest.Method = "POST"
            Dim response As HttpWebResponse

            Using streamWriter As StreamWriter = New StreamWriter(httpWebRequest.GetRequestStream())
                streamWriter.Write(inputContent)
            End Using

            ' GetResponse raises a WebException for error statuses such as 400 or 401, which the
            ' catch turns into an empty token.
            response = CType(httpWebRequest.GetResponse, HttpWebResponse)
            Dim responseText As String

            Using streamReader As StreamReader = New StreamReader(response.GetResponseStream())
                responseText = streamReader.ReadToEnd()
                Return JsonConvert.DeserializeObject(Of SumUpDto)(responseText)
            End Using
        Catch ex As Exception
            ' An empty SumUpDto leaves access_token Nothing, which Timer_tick checks for before
            ' going on.
            Return New SumUpDto()
        End Try

    End Function
    Public Shared Function GetCodeFromAPI() As String
        Return ""
    End Function

    Public Shared Function CheckoutPayment(token As SumUpDto, amount As Decimal, currency As String, email As String) As SumUpCheckoutResponse
        Dim merchantId As String = System.Configuration.ConfigurationManager.AppSettings("SumUpMerchantID")
        ' A fresh GUID on each call gives every checkout a distinct reference, so repeating a
        ' payment creates a new checkout rather than reusing one.
        Dim checkout_reference As Guid = Guid.NewGuid()
        Dim jsonObject As JObject = New JObject()
        jsonObject.Add("checkout_reference", checkout_reference)
        jsonObject.Add("amount", amount)
        jsonObject.Add("currency", currency)
        jsonObject.Add("pay_to_email", email)
        jsonObject.Add("merchant_code", merchantId)

        Dim inputContent As String = jsonObject.ToString
        Dim httpWebRequest As HttpWebRequest = CType(WebRequest.Create("https://api.sumup.com/v0.1/checkouts"), HttpWebRequest)
        httpWebRequest.Headers("Authorization") = "Bearer " + token.access_token
        httpWebRequest.ContentType = "application/json"
        httpWebRequest.Method = "POST"
        Dim response As HttpWebResponse

        Using streamWriter As StreamWriter = New StreamWriter(httpWebRequest.GetRequestStream())
            streamWriter.Write(inputContent)
        End Using

        ' Errors are not caught here. A WebException from a failed request reaches the caller,
        ' where StartSumUpIntegration records its message.
        response = CType(httpWebRequest.GetResponse, HttpWebResponse)
        Dim responseText As String

        Using streamReader As StreamReader = New StreamReader(response.GetResponseStream())
            responseText = streamReader.ReadToEnd()
            Return JsonConvert.DeserializeObject(Of SumUpCheckoutResponse)(responseText)
        End Using

    End Function

    ' This function completes a checkout payment  
    Public Shared Function CompleteCheckoutPaymentAsync(checkoutId As String, name As String, number As String, expiryMonth As String, expiryYear As String, cvvNumber As String, token As String) As SumUpCheckoutResponse
        ' Starting from an empty object means that when no body arrives, the caller gets a
        ' checkout whose status is Nothing, which IsPaid treats as unpaid.
        Dim response As New SumUpCheckoutResponse

        ' Create the card object and payment data object to send to API
        Dim card As New Card() With {
            .name = name,
            .number = number,
            .expiry_month = expiryMonth,
            .expiry_year = expiryYear,
            .cvv = cvvNumber
        }

        Dim paymentComplete As New CheckoutComplete With {
            .payment_type = "card",
            .card = card
        }


        'Serialize payment data into json and use it to create string content 
        Dim paymentJSON = JsonConvert.SerializeObject(paymentComplete)
        Dim content = New StringContent(paymentJSON, Encoding.UTF8, "application/json")
        'Create a new HTTP Client 
        Using Client = New HttpClient()
        ' The bearer token is the access_token from GenerateToken, the same one that created the
        ' checkout.
        Client.DefaultRequestHeaders.Authorization = New AuthenticationHeaderValue("Bearer", token)
        Dim responseMessage As HttpResponseMessage
        Try
            ' Send the request 
            responseMessage = Client.PutAsync("https://api.sumup.com/v0.1/checkouts/" + checkoutId, content).Result
            If responseMessage.Content IsNot Nothing Then
                Dim jsonObj As String = responseMessage.Content.ReadAsStringAsync.Result
                response = JsonConvert.DeserializeObject(Of SumUpCheckoutResponse)(jsonObj)
            End If

        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception carrying only the message, which the
            ' caller's catch stores in error_message.
            Throw New Exception(ex.Message)
        Finally
        End Try
        End Using

        Return response


    End Function

    Private Shared Function IsPaid(checkout As SumUpCheckoutResponse) As Boolean
        ' Nothing-safe and case-insensitive: "PAID" or "paid" gives True, while "PENDING" or a
        ' missing status gives False.
        Return checkout IsNot Nothing AndAlso String.Equals(checkout.status, "PAID", StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function ValidateInput() As Boolean
        ' Every field must be set and amount must be positive, so 0 or -5 fails. Or evaluates all
        ' the checks, which is harmless here because none has side effects.
        If amount <= 0 Or String.IsNullOrEmpty(currency) Or String.IsNullOrEmpty(email) Or String.IsNullOrEmpty(_name) Or String.IsNullOrEmpty(number) Or String.IsNullOrEmpty(expiryMonth) Or String.IsNullOrEmpty(expiryYear) Or String.IsNullOrEmpty(cvvNumber) Then
            Return False
        End If
        Return True
    End Function
    Private Shared Sub Timer_tick(sender As Object, e As EventArgs)
        ' The timer polls until a non-empty code arrives, and each tick that finds no code does
        ' nothing.
        Dim code = GetCodeFromAPI()
        If Not String.IsNullOrEmpty(code) Then
            ' Disabling first stops later ticks from starting a second payment while this one is
            ' in progress.
            sumUpTimer.Enabled = False
            Dim token As SumUpDto = GenerateToken(code)
            If Not String.IsNullOrEmpty(token.access_token) Then
                Dim checkout As SumUpCheckoutResponse = CheckoutPayment(token, amount, currency, email)
                Dim response As SumUpCheckoutResponse = CompleteCheckoutPaymentAsync(checkout.id, _name, number, expiryMonth, expiryYear, cvvNumber, token.access_token)
                sumUpResponse.data = response
                If IsPaid(response) Then
                    sumUpResponse.status = SumUpResponseEnum.Success
                Else
                    ' Unlike StartSumUpIntegration, an unpaid result is recorded directly instead
                    ' of thrown, and exceptions from the calls above are not caught inside this
                    ' handler.
                    sumUpResponse.error_message = "Payment was not completed. Checkout status: " & If(response?.status, "unknown")
                End If
            Else
                ' Re-enabling restarts polling, so a failed token exchange is retried with the
                ' next code obtained.
                sumUpTimer.Enabled = True
            End If
        End If
    End Sub

End Class
