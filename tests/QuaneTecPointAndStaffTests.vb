Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The menu screens of the point's day (open and close a point), the staff attendance report, the
' cheque books and the alternative items, each shown modeless on the wizard's database and driven
' through its own buttons.
<Collection("WizardDatabase")>
Public Class QuaneTecPointAndStaffTests
    ''' <summary>
    ''' The collection fixture's database; tests seed rows through it and read results back with
    ''' Scalar.
    ''' </summary>
    Private ReadOnly db As WizardDatabase

    ''' <summary>
    ''' Runs before each test; User and PrintCrystalReport both get company 1 and branch 1, matching
    ''' the rows the tests insert.
    ''' </summary>
    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        User._CompID = 1
        User._BranchID = 1
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
    End Sub

    ' OK opens point 1; a sale made while it is open is in its system count when it is closed, and
    ' the close is refused until the cashier's count of that payment type is typed.
    <Fact>
    Public Sub PointIsOpenedThenClosedWithTheSalesOfItsDay()
        ' Sets PosStatus on every existing point row, so earlier tests' rows start the same before
        ' the first OK.
        db.Scalar("UPDATE OpenAndClosePoint SET PosStatus = 1")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Price1, P_IsActive, CompID, BranchID) VALUES (N'9521', N'9521', N'Shawarma', N'Shawarma', 1, 12.5, 1, 1, 1)")
        Screens.OnSta(Sub()
                          Using frm As New Frm_CloseCash
                              frm.Show()
                              ' Any message that OK raises is closed as soon as it opens, so
                              ' PerformClick returns.
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                              frm.btn_ok.PerformClick()
                          End Using
                          ' One row for point 1 after the first OK is taken as the point being
                          ' open.
                          Assert.Equal(1, OpenAndClosePoint.GetLastOpenAndClosePoint(1).Rows.Count)
                          Using sale As New frmFrontOffice
                              ' The cashier row is loaded for user 1 with password "1" in company
                              ' 1, branch 1.
                              sale.dtCashier = POSDataAccess.UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)
                              sale.Show()
                              sale.tbBarCode.Text = "9521"
                              sale.AddProductToGVByBarcode(False)
                              ' On the payment dialog, cash followed by done pays the sale's
                              ' total.
                              Screens.WhenOpen(Of frmPayment2)(Sub(p) Screens.Press(p, "BtnCash", "btnDone"))
                              sale.btn_Total.PerformClick()
                          End Using
                          Using frm As New Frm_CloseCash
                              frm.Show()
                              ' The system total is 12.50: the one sale of product 9521 at a price
                              ' of 12.5.
                              Assert.Equal("12.50", frm.lblTotalSystem.Text)
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                              frm.btn_ok.PerformClick()
                              ' Still one row, because the close was refused while no manual count
                              ' was typed.
                              Assert.Equal(1, OpenAndClosePoint.GetLastOpenAndClosePoint(1).Rows.Count)
                              ' The only row with a nonzero system count is the payment type the
                              ' sale used.
                              Dim row = frm.Gv_multiPayment.Rows.Cast(Of DataGridViewRow)().Single(Function(r) Val(r.Cells("col_SystemCount").Value) <> 0)
                              row.Cells("col_ManualCount").Value = "12"
                              ' ShowTotals is private and is called to recompute; a manual count
                              ' of 12 against a system count of 12.50 gives -0.50.
                              Screens.CallPrivate(frm, "ShowTotals")
                              Assert.Equal("-0.50", frm.lbl_TotalVan.Text)
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                              frm.btn_ok.PerformClick()
                          End Using
                      End Sub)
        ' No open row is left for point 1 after the second OK.
        Assert.Equal(0, OpenAndClosePoint.GetLastOpenAndClosePoint(1).Rows.Count)
    End Sub

    ' A check in (as the login records it) is listed by the attendance report and printed; a
    ' missing date is refused.
    <Fact>
    Public Sub AttendanceIsListedAndPrinted()
        ' The print lands in this folder; the last assertion reads the single file found there.
        Dim spool = NewSpool()
        ' Records a check-in now for user 95, as the login does.
        Assert.True(New DailyWork With {.dUser_ID = 95, .dUser_Name = "Rana Saleh", .dCheck_In = Date.Now}.Check_In())
        Dim listed As Integer
        Screens.OnSta(Sub()
                          Using frm As New frm_Personalreportmaker
                              frm.Show()
                              frm.txtReceiptVouchNo.Text = "95"
                              ' With the date empty, the report is refused and the grid holds no
                              ' rows other than the new-row placeholder.
                              frm.MaskedTextBox1.Text = ""
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                              frm.Btn_ScheduleEmp.PerformClick()
                              Assert.Equal(0, frm.GV_Employee.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
                              ' The date is typed in dd/MM/yyyy order.
                              frm.MaskedTextBox1.Text = Date.Today.ToString("dd/MM/yyyy")
                              frm.Btn_ScheduleEmp.PerformClick()
                              ' The employee's name is matched in the Col_Code column.
                              listed = frm.GV_Employee.Rows.Cast(Of DataGridViewRow)().Count(Function(r) "Rana Saleh".Equals(r.Cells("Col_Code").Value))
                              frm.Btn_PrintScheduleEmp.PerformClick()
                          End Using
                      End Sub)
        Assert.Equal(1, listed)
        ' The one spooled file must contain the employee's name.
        Assert.Contains("Rana Saleh", File.ReadAllText(Directory.GetFiles(spool).Single()))
    End Sub

    ' A cheque book is refused without its account number, then saved for the branch chosen under
    ' its bank.
    <Fact>
    Public Sub ChequeBookIsSavedForABankBranch()
        ' Bank 71 is seeded with branch 711 under it.
        db.Scalar("INSERT INTO Banks (Bank_ID, Bank_AName, Bank_EName) VALUES (71, N'Cairo Amman', N'Cairo Amman')")
        db.Scalar("INSERT INTO BankBranches (Bank_Branch_ID, Bank_No, Bank_Branch_AName, Bank_Branch_EName) VALUES (711, 71, N'Zarqa', N'Zarqa')")
        Screens.OnSta(Sub()
                          Using frm As New frm_ChequeBook
                              frm.Show()
                              frm.btn_StripNew.PerformClick()
                              frm.cmbBank.SelectedValue = 71
                              ' SelectionChangeCommitted is raised only by a user's choice, not by
                              ' setting SelectedValue in code, so the handler is called directly
                              ' to load the bank's branches before 711 is chosen.
                              Screens.CallPrivate(frm, "cmbBank_SelectionChangeCommitted", frm.cmbBank, EventArgs.Empty)
                              frm.cmbBankBranch.SelectedValue = 711
                              frm.txtFirstCheckNo.Text = "7001"
                              frm.txtLastCheckNo.Text = "7025"
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                              frm.btn_StripSave.PerformClick()
                              ' Saving without an account number stores no cheque book.
                              Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Check_Master WHERE Bank_No = 71")))
                              frm.txtAccountNo.Text = "71-5500"
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                              frm.btn_StripSave.PerformClick()
                          End Using
                      End Sub)
        ' The saved row must carry the bank, branch, account number and first and last cheque
        ' numbers.
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Check_Master WHERE Bank_No = 71 AND Bank_Branch_No = 711 AND Account_No = N'71-5500' AND First_Check_No = N'7001' AND Last_Check_No = N'7025'")))
    End Sub

    ' An alternative is refused until its code is typed, then linked to the item and listed under it.
    <Fact>
    Public Sub AlternativeItemIsLinkedToTheItem()
        ' Seeds two products: 9531 as the item and 9532 as its alternative.
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Tax, P_Price1, P_IsActive, CompID, BranchID) VALUES (N'9531', N'9531', N'Cola', N'Cola', 1, 1, 1, 1, 1), (N'9532', N'9532', N'Pepsi', N'Pepsi', 1, 1, 1, 1, 1)")
        Dim described As String = ""
        Screens.OnSta(Sub()
                          Using frm As New frm_AlternativeProducts
                              frm.Show()
                              frm.btn_StripNew.PerformClick()
                              frm.txtP_No1.Text = "9531"
                              ' Typing the item code fills its English description, which the test
                              ' checks after the form is closed.
                              described = frm.txtP_EDesc1.Text
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                              frm.btn_StripSave.PerformClick()
                              ' Nothing is saved while the alternative's code is empty.
                              Assert.Equal(0, AlternativeItems.GetAlternativeItems_ByID("9531").Rows.Count)
                              ' TextBox19 receives the alternative's code.
                              frm.TextBox19.Text = "9532"
                              Screens.WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                              frm.btn_StripSave.PerformClick()
                              ' Under the tree's first root, the node tagged 9531 must have 9532
                              ' as its first child.
                              Assert.Equal("9532", frm.TreeProduct.Nodes(0).Nodes.Cast(Of TreeNode)().Single(Function(n) n.Tag.ToString = "9531").Nodes(0).Text)
                          End Using
                      End Sub)
        Assert.Equal("Cola", described)
    End Sub

    ' A point's settings saved with a mistyped branch number keep what was stored for the point.
    <Fact>
    Public Sub PointSettingsSavedWithAMistypedBranchKeepTheStoredOnes()
        ' Point 2833 is stored with the name "Till 2833".
        PointOfSales.AddPoints_Informations("2833", "Till 2833", "Till 2833", 1, "till2833", "", "", "", "", "", "", 1)
        OnSta(Sub()
                  Using frm As New Frm_PointSettings2(Nothing)
                      frm.Show()
                      frm.txtPontNo.Text = "2833"
                      ' "1x" is not a valid branch number.
                      frm.txtBranchNo.Text = "1x"
                      frm.txtPointDescption.Text = "Bar"
                      ' Record.Exception catches any exception thrown by the click, so the test
                      ' goes on to check the database.
                      Record.Exception(Sub() frm.btn_Next.PerformClick())
                  End Using
              End Sub)
        ' The stored point name must still be "Till 2833".
        Assert.Equal("Till 2833", db.Scalar("SELECT Point_AName FROM Points_Informations WHERE Point_ID = '2833'"))
    End Sub
End Class
