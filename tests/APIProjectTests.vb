Imports APIProject

Public Class APIProjectTests

    ' The address that Form1 shows is taken with its path; the host comes from the ApiHost setting
    ' (this machine, where .ci/run starts stubs/WebApi).
    Const AddEndpoint As String = "https://api.yelo.red/open/admin/customer/add"

    <Fact>
    Public Sub PostedCustomerIsListedUnderItsKeyAndFoundById()
        Dim key = "key-" & Guid.NewGuid().ToString("N")
        Dim cls As New ClsCustomer()
        Dim answer = cls.POSTCustomer(AddEndpoint, key, "Sara", "Haddad", "sara@example.com", "0790000001", "secret")
        Assert.Equal("Successful", answer("message").ToString())
        cls.POSTCustomer(AddEndpoint, key, "Omar", "Nasser", "omar@example.com", "0790000002", "secret")

        Dim all = cls.GetCustomer(key, "-1")
        Assert.Equal({"Sara", "Omar"}, all.Rows.Cast(Of DataRow).Select(Function(r) r("first_name").ToString()))
        Dim one = cls.GetCustomer(key, all.Rows(1)("vendor_id").ToString())
        Assert.Equal("0790000002", Assert.Single(one.Rows.Cast(Of DataRow))("phone_no"))
        Assert.Empty(cls.GetCustomer("other-" & key, "-1").Rows)
    End Sub

    ' A customer without a name is refused, and the refusal is the answer.
    <Fact>
    Public Sub CustomerWithoutANameGetsTheApisRefusal()
        Dim answer = New ClsCustomer().POSTCustomer(AddEndpoint, "key-" & Guid.NewGuid().ToString("N"), "", "Haddad", "", "", "")
        Assert.Equal("400", answer("status").ToString())
    End Sub

    <Fact>
    Public Sub PostingRowsToTheServerAnswersSuccess()
        Dim dt As New DataTable
        dt.Columns.Add("Invoice_No", GetType(Integer))
        dt.Columns.Add("trans_date", GetType(Date))
        dt.Rows.Add(7, Date.Today)
        Assert.Equal("{""success"":true}", New ClsPosting().POSTData("http://www.pos-cloud.example:1989/api/Pos/TransferToServer", dt))
    End Sub

End Class
