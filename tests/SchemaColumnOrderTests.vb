Imports System.Windows.Forms
Imports POSBuissnes
Imports QuaneTec

' Screens that read a row by column position (SELECT * or a procedure's result) show the fields
' of the record that they look up, on the wizard's database.
<Collection("WizardDatabase")>
Public Class SchemaColumnOrderTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
    End Sub

    ' frm_Company skips column 17 and reads the maintenance date and the notes as 18 to 20.
    <Fact>
    Public Sub CompanyScreenShowsTheMaintenanceDateAndNotes()
        db.Scalar("UPDATE Company_Informations SET Tax_Date = '2026-01-01', Start_WorkDate = '2026-01-01', ExpirationMaintenanceDate = '2030-05-06', CompanyNote = N'Company note', BranchNote = N'Branch note' WHERE Comp_ID = 1")
        db.InFolder(Sub() Screens.OnSta(Sub()
                                            Using f As New frm_Company
                                                Screens.Find(Of TextBox)(f, "txtCompNo").Text = "1"
                                                Assert.Equal(New Date(2030, 5, 6), Screens.Find(Of DateTimePicker)(f, "txtMantinanceDate").Value.Date)
                                                Assert.Equal("Company note", Screens.Find(Of TextBox)(f, "txtCompNote").Text)
                                                Assert.Equal("Branch note", Screens.Find(Of TextBox)(f, "txtBranchNote").Text)
                                            End Using
                                        End Sub))
    End Sub

    ' frm_PurchasesSupplier reads the supplier's name to its contact's e-mail as columns 1 to 11.
    <Fact>
    Public Sub SupplierScreenShowsTheSupplier()
        db.Scalar("INSERT INTO Suppliers (Sup_ID, Sup_Name, Sup_Address, Sup_Phone1, Contact_Email, CompID, BranchID) VALUES (77, N'Supplier 77', N'Main street', N'0101', N'c@example.com', 1, 1)")
        db.InFolder(Sub() Screens.OnSta(Sub()
                                            Using f As New frm_PurchasesSupplier(1)
                                                Screens.Find(Of TextBox)(f, "txtSupNo").Text = "77"
                                                Assert.Equal("Supplier 77", Screens.Find(Of TextBox)(f, "txtSupName").Text)
                                                Assert.Equal("Main street", Screens.Find(Of TextBox)(f, "txtAddress").Text)
                                                Assert.Equal("0101", Screens.Find(Of TextBox)(f, "txtPhone1").Text)
                                                Assert.Equal("c@example.com", Screens.Find(Of TextBox)(f, "txtContactEmail").Text)
                                            End Using
                                        End Sub))
    End Sub
End Class
