Imports System.Data.SqlClient
Imports System.IO
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports QuariLia

' 003 keeps the payment-terminal integrations of a sales point in MassIntegrationDb, which the
' schema script makes beside the program's database.
<Collection("WizardDatabase")>
Public Class QuariLiaTests
    Private ReadOnly cs As String

    Public Sub New(db As WizardDatabase)
        ' Every test connects as sa to MassIntegrationDb on the fixture's server, rather than to
        ' the program's database.
        cs = "Data Source=" & db.Server & ";User Id=sa;Password=pos;Initial Catalog=MassIntegrationDb;"
    End Sub

    <Fact>
    Public Sub IntegrationIsSavedListedUpdatedAndOnlyTheActiveOneIsUsed()
        ' All tests share one integration database and every query is filtered by point name, so a
        ' random name keeps each test's rows apart.
        Dim pos = "till-" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Settings and Links are given as quoted JSON strings. The integration starts inactive.
        Dim terminal As New DALDTO With {.Title = "Front terminal", .BaseURL = "http://127.0.0.1:5080/", .Settings = """{}""", .Links = """[]""",
                                         .Type = IntegrationEnum.Dejavoo, .RequestType = RequestType.HttpPost, .IsActive = False}
        ' CreateNew returns the count of rows it wrote, one here.
        Assert.Equal(1, IntegrationDAL.CreateNew(cs, terminal, pos))
        Dim listed = IntegrationDAL.GetIntegration(cs, pos)
        Assert.Equal("Front terminal", Assert.Single(listed.Rows.Cast(Of DataRow))("Title"))
        ' All three extra filters are Nothing, so only the point and the active flag decide the
        ' result. The inactive row is left out.
        Assert.Empty(IntegrationDAL.GetActiveIntegration(cs, pos, Nothing, Nothing, Nothing).Rows)

        ' Update finds its row by the Id that the list returned. Under another point name it
        ' changes nothing, which the count of 0 shows.
        terminal.Id = CInt(listed.Rows(0)("Id"))
        terminal.IsActive = True
        Assert.Equal(1, IntegrationDAL.Update(cs, terminal, pos))
        Assert.Equal(0, IntegrationDAL.Update(cs, terminal, "other-" & pos))
        Dim active = IntegrationDAL.GetActiveIntegration(cs, pos, Nothing, Nothing, Nothing)
        Assert.Equal(CInt(IntegrationEnum.Dejavoo), CInt(Assert.Single(active.Rows.Cast(Of DataRow))("Type")))
    End Sub

    <Fact>
    Public Sub AFailedRequestIsLoggedAndItsErrorKept()
        Dim pos = "till-" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' An active integration of a type that has no request builder: the request has no address.
        IntegrationDAL.CreateNew(cs, New DALDTO With {.Title = "Other terminal", .BaseURL = "", .Settings = """{}""", .Links = """[]""",
                                                      .Type = IntegrationEnum.Sumup, .RequestType = RequestType.HttpPost, .IsActive = True}, pos)
        ' The last log id is taken before the request, so the row the request writes can be told
        ' apart.
        Dim before = IntegrationDAL.GetLastID(cs)
        ' RequestAsync is given no point name, so the point is written to pos.txt in the current
        ' directory first.
        File.WriteAllText(Path.Combine(Directory.GetCurrentDirectory(), "pos.txt"), pos & vbCrLf)
        ' A failure comes back as an empty string, with its text in ErrorMsg. MaxID then names the
        ' log row just written.
        Assert.Equal("", Main.RequestAsync(cs, IntegrationEnum.Sumup, "sale", New InputDTO With {.Amount = 5}))
        Assert.NotEqual("", Main.ErrorMsg)
        Assert.True(Main.MaxID > before)
        Assert.Equal(Main.MaxID, IntegrationDAL.GetLastID(cs))
    End Sub

    ' A sale sent through an active Dejavoo integration, whose address is the terminal of
    ' stubs/WebApi (at POS_WEBAPI when that runs elsewhere), comes back approved for its amount and
    ' is logged with its answer and status, the key hidden.
    <Fact>
    Public Sub SaleIsAnsweredByTheTerminalAndLogged()
        Dim pos = "till-" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim api = If(Environment.GetEnvironmentVariable("POS_WEBAPI"), "http://127.0.0.1:5080/")
        ' JsonConvert.SerializeObject of a string yields that string quoted, the same form as the
        ' literal """{}""" used above.
        IntegrationDAL.CreateNew(cs, New DALDTO With {.Title = "Counter terminal", .BaseURL = api & "terminal/", .Type = IntegrationEnum.Dejavoo, .RequestType = RequestType.HttpPost, .IsActive = True,
                                                      .Settings = JsonConvert.SerializeObject("{""TPN"":""T1001"",""Auth Key"":""k-1001""}"),
                                                      .Links = JsonConvert.SerializeObject("[{""Name"":""Sale"",""Endpoint"":""Sale"",""Key"":""k-1001""}]")}, pos)
        File.WriteAllText(Path.Combine(Directory.GetCurrentDirectory(), "pos.txt"), pos & vbCrLf)
        Dim answer = JObject.Parse(Main.RequestAsync(cs, IntegrationEnum.Dejavoo, "Sale", New InputDTO With {.Amount = 12.5, .PaymentType = "Credit", .InvoiceNumber = "7"}))
        ' ResultCode "0" together with the sent amount is what counts as an approved sale here.
        Assert.Equal({"0", "12.5"}, {answer.SelectToken("GeneralResponse.ResultCode").ToString, answer.SelectToken("Amounts.Amount").ToString})
        Dim log As New DataTable
        Call New SqlDataAdapter("SELECT Status, Request, Response FROM IntegrationLog WHERE Id = " & Main.MaxID, cs).Fill(log)
        Assert.Equal(0, CInt(log.Rows(0)("Status")))
        ' Both sides are compared in compact form, so differences in whitespace do not matter.
        Assert.Equal(answer.ToString(Formatting.None), JObject.Parse(log.Rows(0)("Response").ToString).ToString(Formatting.None))
        ' The key from Settings and Links must not appear anywhere in the logged request.
        Assert.DoesNotContain("k-1001", log.Rows(0)("Request").ToString)
    End Sub

End Class
