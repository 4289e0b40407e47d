Imports System.IO
Imports QuariLia

' 003 keeps the payment-terminal integrations of a sales point in MassIntegrationDb, which the
' schema script makes beside the program's database.
<Collection("WizardDatabase")>
Public Class QuariLiaTests
    Private ReadOnly cs As String

    Public Sub New(db As WizardDatabase)
        cs = "Data Source=" & db.Server & ";User Id=sa;Password=pos;Initial Catalog=MassIntegrationDb;"
    End Sub

    <Fact>
    Public Sub IntegrationIsSavedListedUpdatedAndOnlyTheActiveOneIsUsed()
        Dim pos = "till-" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim terminal As New DALDTO With {.Title = "Front terminal", .BaseURL = "http://127.0.0.1:5080/", .Settings = """{}""", .Links = """[]""",
                                         .Type = IntegrationEnum.Dejavoo, .RequestType = RequestType.HttpPost, .IsActive = False}
        Assert.Equal(1, IntegrationDAL.CreateNew(cs, terminal, pos))
        Dim listed = IntegrationDAL.GetIntegration(cs, pos)
        Assert.Equal("Front terminal", Assert.Single(listed.Rows.Cast(Of DataRow))("Title"))
        Assert.Empty(IntegrationDAL.GetActiveIntegration(cs, pos, Nothing, Nothing, Nothing).Rows)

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
        Dim before = IntegrationDAL.GetLastID(cs)
        File.WriteAllText(Path.Combine(Directory.GetCurrentDirectory(), "pos.txt"), pos & vbCrLf)
        Assert.Equal("", Main.RequestAsync(cs, IntegrationEnum.Sumup, "sale", New InputDTO With {.Amount = 5}))
        Assert.NotEqual("", Main.ErrorMsg)
        Assert.True(Main.MaxID > before)
        Assert.Equal(Main.MaxID, IntegrationDAL.GetLastID(cs))
    End Sub

End Class
