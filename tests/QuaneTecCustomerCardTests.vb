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
End Class
