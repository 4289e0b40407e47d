' Sends one payment-terminal request and records it. RequestAsync reads a POS id from pos.txt and
' loads that POS's active integration into the shared integrationInfo field. For Dejavoo it then
' looks up the endpoint path in the integration's links, builds the body through FillRequest,
' posts it as JSON and reads the reply synchronously. FillRequest reads its settings from
' integrationInfo, so it only works after RequestAsync has set that field. Both the success path
' and the Catch write a log entry through IntegrationDAL.LogRequests, using a body copy from
' RedactAuthKey, and update the shared ErrorMsg and MaxID fields for the caller.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Data
Imports System.IO
Imports System.Linq

Imports System.Net
Public Class Main
    ''' <summary>
    ''' Set by each RequestAsync call and read by FillRequest; because it is Shared, concurrent
    ''' calls replace each other's integration.
    ''' </summary>
    Shared integrationInfo As DALDTO
    ''' <summary>
    ''' Process-wide fields, so each RequestAsync call overwrites the values left by the previous
    ''' one.
    ''' </summary>
    Public Shared ErrorMsg As String = ""
    Public Shared MaxID As Integer = 0
    ''' <summary>
    ''' Uses blocking calls for both the request and the response, despite its name. Returns the raw
    ''' response text, or on failure whatever text was read before the failure.
    ''' </summary>
    Public Shared Function RequestAsync(connectionStr As String, integrationType As Integer, integrationEndpoint As String, data As InputDTO) As String
        Dim URI As String = ""
        Dim Authkey As String = ""
        Dim reqbody = ""
        Dim loggedBody As String = ""
        Dim requestObject = New JObject()
        Dim strRes = ""
        Dim logObj As New LogDTO
        ' Set again just before the post; a failure before that is timed from the start of the call.
        Dim postStartTime As DateTime = DateTime.Now

        ' The POS id is the first line of pos.txt in the process's current working directory,
        ' which may differ from the executable's folder. This read and the integration lookup sit
        ' outside the Try, so a missing file or a failed lookup throws to the caller with no log
        ' entry and no ErrorMsg.
        Dim path As String = Directory.GetCurrentDirectory()
        Dim file As StreamReader = New StreamReader(path + "\pos.txt")
        Dim posId As String = file.ReadLine()
        file.Close()
        ' MapIntegrationDTO keeps the last returned row; with no rows integrationInfo has default
        ' fields, whose Type of 0 skips the Dejavoo branch.
        integrationInfo = MapIntegrationDTO(IntegrationDAL.GetActiveIntegration(connectionStr, posId, Nothing, Nothing, Nothing))

        Try
            If integrationInfo.Type = IntegrationEnum.Dejavoo Then
                ' The links column holds a JSON string whose content is itself JSON, so it is
                ' decoded twice: first to a String, then to the array of endpoint objects.
                Dim links = CType(JsonConvert.DeserializeObject(integrationInfo.Links), String)
                Dim linksItem As JArray = JsonConvert.DeserializeObject(Of JArray)(links)
                ' The filter selects the object whose Name equals the endpoint name exactly,
                ' case-sensitive unlike FillRequest's matching; ToArray on that object gives its
                ' properties in stored order. If nothing matches, ToArray gets Nothing, and if
                ' more than one object matches, SelectToken throws; either way control lands in
                ' the Catch.
                Dim selectedEndpoint = linksItem.SelectToken($"$.[?(@.Name=='{integrationEndpoint}')]").ToArray
                ' Positions matter: the second property supplies the path and the third a key.
                ' JProperty.ToString prints "Key": "value", and the text between the first and
                ' second colon is kept with quotes stripped, so "Path": "/api/sale" gives
                ' /api/sale; a value must not contain a colon, as only the text before it would be
                ' kept.
                Dim endpoint = selectedEndpoint(1).ToString.Split(":")(1).Replace("""", "").Trim
                Authkey = selectedEndpoint(2).ToString.Split(":")(1).Replace("""", "").Trim

                ' BaseURL and the path are joined with no separator, so exactly one of them must
                ' supply the slash.
                URI = String.Format("{0}{1}", integrationInfo.BaseURL, endpoint)
                requestObject = FillRequest(integrationEndpoint, data, IntegrationEnum.Dejavoo)
                ' reqbody is sent with the real key; loggedBody is the masked copy that goes to
                ' the log.
                reqbody = requestObject.ToString
                loggedBody = RedactAuthKey(requestObject)
            End If

            Dim request As HttpWebRequest = WebRequest.Create(URI)
            request.ContentType = "application/json"
            request.Method = "POST"

            ' The timer covers writing the body and waiting for the response.
            postStartTime = DateTime.Now
            ' Disposing the writer flushes and closes the request stream, which must be done
            ' before GetResponse.
            Using writer = New StreamWriter(request.GetRequestStream())
                writer.Write(reqbody)
            End Using

            ' GetResponse throws a WebException for error status codes, so in that case strRes
            ' stays empty and the Catch handles it.
            Dim httpResponse As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)

            Using reader = New StreamReader(httpResponse.GetResponseStream())
                strRes = reader.ReadToEnd()

            End Using
            httpResponse.Close()

            ' Parsing comes after strRes is filled, so a non-JSON reply still returns its raw text
            ' through the Catch.
            Dim result As JObject = JObject.Parse(strRes)


            logObj.IntegrationTitle = integrationInfo.Title

            logObj.Request = loggedBody
            logObj.Response = strRes
            ' ExecutionTime is the moment the post began; the duration runs from there to now,
            ' after the reply was read and parsed.
            logObj.ExecutionTime = postStartTime
            logObj.ExecutionDuration = (DateTime.Now() - postStartTime).TotalSeconds
            ' A reply without GeneralResponse.ResultCode gives Nothing here and ToString throws,
            ' so the call is logged once, by the Catch, with no Status.
            logObj.Status = result.SelectToken("GeneralResponse.ResultCode").ToString
            IntegrationDAL.LogRequests(connectionStr, logObj)
            ' MaxID is refreshed right after each log write, both here and in the Catch.
            MaxID = IntegrationDAL.GetLastID(connectionStr)
            ErrorMsg = ""
            Return strRes


        Catch ex As Exception
            ' An error response still holds an open connection, so it is closed before logging.
            If TypeOf ex Is WebException AndAlso CType(ex, WebException).Response IsNot Nothing Then CType(ex, WebException).Response.Close()
            logObj.IntegrationTitle = integrationInfo.Title
            logObj.Request = loggedBody
            logObj.Response = strRes
            logObj.ExecutionTime = postStartTime
            logObj.ExecutionDuration = (DateTime.Now() - postStartTime).TotalSeconds

            IntegrationDAL.LogRequests(connectionStr, logObj)
            MaxID = IntegrationDAL.GetLastID(connectionStr)

            ' ErrorMsg is set here and cleared on success. The returned strRes is empty unless the failure came
            ' after the response was read.
            ErrorMsg = ex.Message
            Return strRes
        End Try
    End Function
    ''' <summary>
    ''' Returns the body as JSON text with a top-level Authkey replaced by ***, so
    ''' {"Amount":"5","Authkey":"k"} is logged with "Authkey": "***". The deep clone leaves the
    ''' object being sent unchanged; Nothing gives an empty string.
    ''' </summary>
    Private Shared Function RedactAuthKey(body As JObject) As String
        If body Is Nothing Then Return ""
        Dim copy As JObject = CType(body.DeepClone(), JObject)
        If copy("Authkey") IsNot Nothing Then copy("Authkey") = "***"
        Return copy.ToString
    End Function
    ''' <summary>
    ''' Each row overwrites the previous one, so the last row wins, and no rows gives a DALDTO with
    ''' default values. Enum.Parse accepts names or numbers, so a Type of "1" or "Dejavoo" both map
    ''' to Dejavoo, and an unknown value throws.
    ''' </summary>
    Private Shared Function MapIntegrationDTO(data As DataTable) As DALDTO

        Dim integration As New DALDTO
        For Each row As DataRow In data.Rows
            integration.Title = row("Title").ToString()
            integration.BaseURL = row("baseUrl").ToString()
            integration.Settings = row("settings").ToString()
            integration.Links = row("links").ToString()
            integration.Type = [Enum].Parse(GetType(IntegrationEnum), row("Type").ToString())
            integration.RequestType = [Enum].Parse(GetType(RequestType), row("Request_Type").ToString())
            integration.IsActive = CBool(row("IsActive").ToString())
        Next

        Return integration
    End Function
    ''' <summary>
    ''' Builds the JSON body for one Dejavoo endpoint. The endpoint is matched case-insensitively
    ''' against DejavooTransactionType names, so "SALE" and "sale" both match Sale; an unmatched
    ''' name gets a body holding only Authkey. It reads integrationInfo, so RequestAsync must set it
    ''' first.
    ''' </summary>
    Private Shared Function FillRequest(endpoint As String, data As InputDTO, integrationType As IntegrationEnum) As JObject
        Dim body As New JObject
        Select Case integrationType
            Case IntegrationEnum.Dejavoo
                ' Settings is double-encoded like links; a missing TPN or Auth Key entry makes
                ' ToString throw.
                Dim settings = CType(JsonConvert.DeserializeObject(integrationInfo.Settings), String)
                Dim settingsItem As JObject = JsonConvert.DeserializeObject(Of JObject)(settings)
                Dim tpn As String = settingsItem("TPN").ToString
                Dim Authkey As String = settingsItem("Auth Key").ToString
                ' The defaults are written back into the caller's InputDTO, so the caller sees
                ' "No" afterwards.
                data.PrintReceipt = If(IsNothing(data.PrintReceipt), "No", data.PrintReceipt)
                data.GetReceipt = If(IsNothing(data.GetReceipt), "No", data.GetReceipt)

                If endpoint.ToLower = DejavooTransactionType.Sale.ToString.ToLower Then
                    body.Add("Amount", data.Amount.ToString())
                    body.Add("TipAmount", data.TipAmount.ToString())
                    body.Add("PaymentType", data.PaymentType.ToString())
                    ' Sale is the only branch that creates its ReferenceId, a new GUID on each
                    ' call; the other branches send the caller's ReferenceId.
                    body.Add("ReferenceId", Guid.NewGuid().ToString())
                    body.Add("PrintReceipt", data.PrintReceipt)
                    body.Add("GetReceipt", data.GetReceipt)
                    body.Add("MerchantNumber", data.MerchantNumber)
                    body.Add("InvoiceNumber", data.InvoiceNumber)
                    body.Add("CaptureSignature", data.CaptureSignature)
                    body.Add("GetExtendedData", data.GetExtendedData)
                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", data.SPInProxyTimeout)

                ElseIf endpoint.ToLower = DejavooTransactionType.Void.ToString.ToLower Then
                    body.Add("Amount", data.Amount.ToString())
                    body.Add("PaymentType", data.PaymentType.ToString())
                    body.Add("ReferenceId", data.ReferenceId)
                    body.Add("PrintReceipt", data.PrintReceipt)
                    body.Add("GetReceipt", data.GetReceipt)
                    body.Add("MerchantNumber", data.MerchantNumber)
                    body.Add("CaptureSignature", data.CaptureSignature)
                    body.Add("GetExtendedData", data.GetExtendedData)
                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", data.SPInProxyTimeout)

                ElseIf endpoint.ToLower = "return" Then
                    body.Add("Amount", data.Amount.ToString())
                    body.Add("PaymentType", data.PaymentType.ToString())
                    body.Add("ReferenceId", data.ReferenceId)
                    body.Add("PrintReceipt", data.PrintReceipt)
                    body.Add("GetReceipt", data.GetReceipt)
                    body.Add("MerchantNumber", data.MerchantNumber)
                    body.Add("InvoiceNumber", data.InvoiceNumber)
                    body.Add("CaptureSignature", data.CaptureSignature)
                    body.Add("GetExtendedData", data.GetExtendedData)
                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", data.SPInProxyTimeout)

                ElseIf endpoint.ToLower = DejavooTransactionType.TipAdjust.ToString.ToLower Then
                    body.Add("Amount", data.Amount.ToString())
                    ' TipAmount is added as its own value here, not as text as in Sale and
                    ' Capture, so its JSON type follows the property's type.
                    body.Add("TipAmount", data.TipAmount)
                    body.Add("PaymentType", data.PaymentType.ToString())
                    body.Add("ReferenceId", data.ReferenceId)
                    body.Add("MerchantNumber", data.MerchantNumber)
                    body.Add("GetExtendedData", data.GetExtendedData)
                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", data.SPInProxyTimeout)

                ElseIf endpoint.ToLower = DejavooTransactionType.Auth.ToString.ToLower Then
                    body.Add("Amount", data.Amount.ToString())
                    body.Add("PaymentType", data.PaymentType.ToString())
                    body.Add("ReferenceId", data.ReferenceId)
                    body.Add("PrintReceipt", data.PrintReceipt)
                    body.Add("GetReceipt", data.GetReceipt)
                    body.Add("MerchantNumber", data.MerchantNumber)
                    body.Add("InvoiceNumber", data.InvoiceNumber)
                    body.Add("CaptureSignature", data.CaptureSignature)
                    body.Add("GetExtendedData", data.GetExtendedData)
                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", data.SPInProxyTimeout)

                ElseIf endpoint.ToLower = DejavooTransactionType.Capture.ToString.ToLower Then
                    body.Add("Amount", data.Amount.ToString())
                    body.Add("TipAmount", data.TipAmount.ToString())
                    body.Add("AuthCode", data.AuthCode)
                    body.Add("PaymentType", data.PaymentType.ToString())
                    body.Add("ReferenceId", data.ReferenceId)
                    body.Add("PrintReceipt", data.PrintReceipt)
                    body.Add("GetReceipt", data.GetReceipt)
                    body.Add("MerchantNumber", data.MerchantNumber)
                    body.Add("InvoiceNumber", data.InvoiceNumber)
                    body.Add("CaptureSignature", data.CaptureSignature)
                    body.Add("GetExtendedData", data.GetExtendedData)
                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", data.SPInProxyTimeout)

                ElseIf endpoint.ToLower = DejavooTransactionType.Status.ToString.ToLower Then
                    ' Status sends no Amount; the transaction is identified by ReferenceId.
                    body.Add("PaymentType", data.PaymentType.ToString())
                    body.Add("ReferenceId", data.ReferenceId)
                    body.Add("PrintReceipt", data.PrintReceipt)
                    body.Add("GetReceipt", data.GetReceipt)
                    body.Add("MerchantNumber", data.MerchantNumber)
                    body.Add("CaptureSignature", data.CaptureSignature)
                    body.Add("GetExtendedData", data.GetExtendedData)
                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", data.SPInProxyTimeout)

                ElseIf endpoint.ToLower = DejavooTransactionType.StatusList.ToString.ToLower Then
                    body.Add("PaymentType", data.PaymentType.ToString())
                    ' StatusList sends index bounds instead of a ReferenceId.
                    body.Add("TransactionFromIndex", data.TransactionFromIndex)
                    body.Add("TransactionToIndex", data.TransactionToIndex)

                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", data.SPInProxyTimeout)

                ElseIf endpoint.ToLower = DejavooTransactionType.Settle.ToString.ToLower Then
                    body.Add("ReferenceId", data.ReferenceId)
                    body.Add("GetReceipt", data.GetReceipt)
                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", data.SPInProxyTimeout)

                ElseIf endpoint.ToLower = DejavooTransactionType.AbortTransaction.ToString.ToLower Then
                    ' Abort sends only ReferenceId and, after the branches, Authkey, with no Tpn.
                    body.Add("ReferenceId", data.ReferenceId)

                ElseIf endpoint.ToLower = DejavooTransactionType.Printer.ToString.ToLower Then
                    body.Add("Printer", data.Printer)
                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", data.SPInProxyTimeout)

                ElseIf endpoint.ToLower = DejavooTransactionType.GetSignature.ToString.ToLower Then
                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", data.SPInProxyTimeout)

                ElseIf endpoint.ToLower = DejavooTransactionType.Disclaimer.ToString.ToLower Then
                    body.Add("Title", data.Title)
                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", data.SPInProxyTimeout)

                ElseIf endpoint.ToLower = DejavooTransactionType.UserInput.ToString.ToLower Then
                    Dim customFields As Object
                    body.Add("Title", data.Title)
                    body.Add("Timeout", data.Timeout)
                    ' RegisterId comes from the Register Id setting, and SPInProxyTimeout is fixed
                    ' at 50 instead of being taken from data.
                    body.Add("RegisterId", settingsItem("Register Id").ToString)
                    body.Add("MaxLength", data.MaxLength)
                    body.Add("HiddenInput", data.HiddenInput)
                    body.Add("Type", data.Type)
                    body.Add("Tpn", tpn)
                    body.Add("SPInProxyTimeout", 50)
                    body.Add("CustomFields", customFields)

                ElseIf endpoint.ToLower = DejavooTransactionType.UserChoice.ToString.ToLower Then
                    Dim customFields As Object
                    ' Same RegisterId source and fixed timeout as UserInput.
                    body.Add("RegisterId", settingsItem("Register Id").ToString)
                    body.Add("Tpn", tpn)
                    body.Add("Title", data.Title)
                    body.Add("SPInProxyTimeout", 50)
                    body.Add("CustomFields", customFields)

                End If
                ' Added after the branches, so every Dejavoo body, including one for an unmatched
                ' endpoint, carries the settings key.
                body.Add("Authkey", Authkey)
            Case IntegrationEnum.Sumup
            Case Else
                body = Nothing
        End Select
        Return body
    End Function

End Class
