Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The customer card, driven through its own toolbar on the wizard's database.
<Collection("WizardDatabase")>
Public Class QuaneTecCustomerCardTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        File.WriteAllText(Path.Combine(db.Folder, "pos.txt"), "1")
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
    End Sub

    ' A customer made with the card's New and Save (its phone and name, the fields that Save
    ' checks) is in the database; closing the card resets the branch connection values.
    <Fact>
    Public Sub CustomerMadeOnTheCardIsSaved()
        OnSta(Sub()
                  EditCust = ""
                  Using card As New frm_Customer(False, False)
                      card.Show()
                      card.btn_StripNew.PerformClick()
                      card.txtCustPhone.Text = "0796610010"
                      card.txtCustName.Text = "Card customer Lina"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                      POSDataAccess.SharedModule.BranchIPAddress = "127.0.0.1"
                      card.btn_StripExit.PerformClick()
                  End Using
              End Sub)
        Dim rows = Customer.GetCustomerInformations_ByPhone("0796610010", 1, 1).Tables(0).Rows
        Assert.Equal("Card customer Lina", Assert.Single(rows.Cast(Of DataRow))("Cust_Name"))
        Assert.Equal("", POSDataAccess.SharedModule.BranchIPAddress)
    End Sub

    ' Points given on the card (by a manager) are in the card's points history with its total.
    <Fact>
    Public Sub GivenPointsAreInTheCardsHistory()
        db.Scalar("INSERT INTO PointCard (PointCardNo, TotalOfPoint) VALUES (N'PC3904', 0)")
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, Cust_Grp_No, Cust_Status_No, PointsCard, CompID, BranchID) VALUES (3904, N'Points 3904', 1, 1, N'PC3904', 1, 1)")
        Dim listed As String = Nothing, balance As String = Nothing, user = variables.UserName
        variables.UserName = "admin"
        ' The points tab's rates (settings 139, 140 and 208), which the history and the balance read.
        db.Scalar("UPDATE SettingsProgram SET Status = '1' WHERE ID IN (139, 140, 208)")
        Try
            OnSta(Sub()
                      Using card As New frm_Customer(False, False)
                          card.Show()
                          card.tbPointCardAsVisaNumber.Text = "PC3904"
                          card.txtGivePoints.Text = "50"
                          WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                          card.btn_CustGivePoint.PerformClick()
                          balance = card.lblPointValue.Text
                          WhenOpen(Of Frm_HistoryPoints)(Sub(h)
                                                             listed = h.TotalPointCount.Text
                                                             h.Close()
                                                         End Sub)
                          card.btn_HistoryPoints.PerformClick()
                      End Using
                  End Sub)
        Finally
            variables.UserName = user
            db.Scalar("UPDATE SettingsProgram SET Status = '0' WHERE ID IN (139, 140, 208)")
        End Try
        Assert.Equal(50.0, CDbl(db.Scalar("SELECT TotalOfPoint FROM PointCard WHERE PointCardNo = N'PC3904'")))
        Assert.Equal(50.0, Val(listed))
        Assert.Equal(50.0, Val(balance))
    End Sub

    ' The card opens centred on the screen each time, not moved on from where the last one opened.
    <Fact>
    Public Sub CardOpensCentredEachTime()
        Dim offCentre As New List(Of Point)
        OnSta(Sub()
                  For i = 1 To 3
                      Using card As New frm_Customer(False, False)
                          card.Show()
                          Dim area = Screen.FromControl(card).WorkingArea
                          offCentre.Add(New Point(card.Left + card.Width \ 2 - (area.Left + area.Width \ 2), card.Top + card.Height \ 2 - (area.Top + area.Height \ 2)))
                      End Using
                  Next
              End Sub)
        Assert.All(offCentre, Sub(p) Assert.True(Math.Abs(p.X) <= 1 AndAlso Math.Abs(p.Y) <= 1, p.ToString()))
    End Sub

    ' A customer saved on the card with a city and one of its regions is found again by part of its
    ' name (the card's search) and shown with them, and changed.
    <Fact>
    Public Sub CustomerWithCityAndRegionIsFoundBySearch()
        POSDataAccess.CitiesData.AddCities(71, "Zarqa", "Zarqa", 1, 1)
        POSDataAccess.RegionData.Region_Insert(72, 71, "Hashemi", "Hashemi", "1.5", "0", "", "", "1", False, False, True, 0, 1, 1, "", 1, 0, 1)
        OnSta(Sub()
                  EditCust = ""
                  Using card As New frm_Customer(False, False)
                      card.Show()
                      card.btn_StripNew.PerformClick()
                      card.txtCustPhone.Text = "0796610071"
                      card.txtCustName.Text = "Card customer Zaid"
                      card.Cmd_City.SelectedValue = 71
                      Assert.Equal("Hashemi", card.Cmd_Region.Text)
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      card.btn_StripSave.PerformClick()
                  End Using
                  Using card As New frm_Customer(False, False)
                      card.Show()
                      card.Txt_Search.Text = "Zaid"
                      card.btn_search.PerformClick()
                      Assert.Equal("Card customer Zaid", card.txtCustName.Text)
                      Assert.Equal("0796610071", card.txtCustPhone.Text)
                      Assert.Equal(72, CInt(card.Cmd_Region.SelectedValue))
                      Assert.True(card.btn_StripUpdate.Enabled)
                      ' Changed: Save in update mode asks for activation first (in force on a new
                      ' database), so the update behind it is called as Save calls it.
                      card.btn_StripUpdate.PerformClick()
                      card.txtCustName.Text = "Card customer Zaid Omar"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      CallPrivate(card, "UpdateRecord")
                  End Using
              End Sub)
        Dim row = Customer.GetCustomerInformations_ByPhone("0796610071", 1, 1).Tables(0).Rows(0)
        Assert.Equal("Card customer Zaid Omar", row("Cust_Name"))
        Assert.Equal(72, CInt(db.Scalar("SELECT RegionID FROM Customers WHERE Cust_Phone = '0796610071'")))
    End Sub
End Class
