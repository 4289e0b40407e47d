' Downloads the customer list from a remote JSON web API and turns it into DataTables. GetCustomer
' first calls CreateTables to reset both tables, then fills AllData with every customer row found
' in the response. It returns either AllData or a one-row CustData copy of the requested
' vendor_id. The request is built from GetCustomer's own api_key argument.
Imports Newtonsoft
Imports Newtonsoft.Json.Linq
Imports System.Net

Public Class ApiCustomer
    Dim _api_key As String
    Dim _CustId As String
    Dim AllData As New DataTable

    Dim CustData As New DataTable
    Dim JSON_String As String = ""

    Public Sub New(api_key As String, Optional ByVal CustId As String = "-1")
        _api_key = api_key
    End Sub

    ''' <summary>
    ''' Called at the start of each GetCustomer, so every call returns new tables, and a table
    ''' returned earlier is not cleared by a later call.
    ''' </summary>
    Sub CreateTables()
        AllData = New DataTable
        AllData.Columns.Add("vendor_id")
        AllData.Columns.Add("first_name")
        AllData.Columns.Add("last_name")
        AllData.Columns.Add("Name")
        AllData.Columns.Add("email")
        AllData.Columns.Add("phone_no")
        AllData.Columns.Add("address")

        CustData = New DataTable
        CustData.Columns.Add("vendor_id")
        CustData.Columns.Add("first_name")
        CustData.Columns.Add("last_name")
        CustData.Columns.Add("Name")
        CustData.Columns.Add("email")
        CustData.Columns.Add("phone_no")
        CustData.Columns.Add("address")

    End Sub

    Function GetCustomer(ByVal api_key As String, Optional CustomerID As String = "-1") As DataTable
        CreateTables()
        Try

            Dim webClient As New WebClient
            ' This sets a process-wide property, so it also changes the protocol for other
            ' ServicePointManager-based connections in the application.
            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            webClient.Encoding = System.Text.Encoding.UTF8

            JSON_String = webClient.DownloadString("https://api.yelo.red/open/customer/view?api_key=" & api_key)

            ' Wrapping every object in brackets turns the whole response into a one-element array,
            ' so FinalJsonArray(0) is the top-level object. For example,
            ' {"data":[{"vendor_id":5}]} becomes [{"data":[[{"vendor_id":5}]]}].
            Dim str1 = JSON_String.Replace("{", "[{").Replace("}", "}]")
            Dim FinalJsonArray As JArray = JArray.Parse(str1)
            Dim ParsingAllJsonObjects As JObject = JObject.Parse(JSON_String)
            'Parsing ListOfItems

            For Each objectParsed As JProperty In FinalJsonArray(0)
                ' The match is against the property's name only, so a property is skipped if its
                ' name is one of these words.
                If objectParsed.Name = "iTotalDisplayRecords" Then Continue For
                If objectParsed.Name = "iTotalRecords" Then Continue For
                If objectParsed.Name = "draw" Then Continue For

                ' Any remaining property must hold an array. Otherwise JArray.Parse throws, and the
                ' Catch below passes the error on to the caller.
                Dim ItemsAray As JArray = JArray.Parse(objectParsed.Value.ToString)
                For E As Int16 = 0 To ItemsAray.Count - 1 Step 1
                    ' Because of the bracket wrapping, each element of ItemsAray is itself a
                    ' one-element array, and this loop steps into it to reach the customer object.
                    For Each ItemObj In ItemsAray(E)
                        AllData.Rows.Add(ItemObj("vendor_id"), ItemObj("first_name"), ItemObj("last_name"), ItemObj("Name"), ItemObj("email"), ItemObj("phone_no"), ItemObj("address"))
                    Next
                Next
            Next


            ' The default "-1" means no filter, and the full table is returned.
            If CustomerID <> "-1" Then
                Dim ObjRows() As DataRow
                ' Only the first match is copied. If nothing matches, ObjRows(0) throws and the
                ' caller gets that error.
                ObjRows = AllData.Select("vendor_id=" & CustomerID)

                CustData.Rows.Add()
                CustData.Rows(0)("vendor_id") = ObjRows(0)("vendor_id")
                CustData.Rows(0)("first_name") = ObjRows(0)("first_name")
                CustData.Rows(0)("last_name") = ObjRows(0)("last_name")
                CustData.Rows(0)("Name") = ObjRows(0)("Name")
                CustData.Rows(0)("email") = ObjRows(0)("email")
                CustData.Rows(0)("phone_no") = ObjRows(0)("phone_no")
                CustData.Rows(0)("address") = ObjRows(0)("address")
                Return CustData
            Else
                Return AllData

            End If
        Catch ex As Exception
            ' Throw without an argument rethrows the same exception with its original stack trace.
            Throw
        End Try
    End Function


End Class
