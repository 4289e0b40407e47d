Imports System.Data.SqlClient
Imports POSBuissnes

' 004 through its own classes, on a database of its own made by WizardDatabase (the SQL Server
' stand-in). The program holds company 1, branch 1 in PrintCrystalReport.r_CompID/r_BranchID.
<Collection("WorkingFolder")>
Public Class POSBuissnesTests
    Implements IClassFixture(Of WizardDatabase)
    ''' <summary>
    ''' One WizardDatabase is shared by every test of this class, so rows written by one test stay
    ''' for the next. Each test therefore works with its own barcodes and its own table, hold and
    ''' product numbers.
    ''' </summary>
    Private ReadOnly fx As WizardDatabase

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the company and branch are set again before
    ''' each one. POSDataAccessTests moves r_CompID to 35 and back, and the WorkingFolder collection
    ''' keeps these shared values from being changed by a test running alongside.
    ''' </summary>
    Public Sub New(fixture As WizardDatabase)
        fx = fixture
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
    End Sub

    ' The lines of the sales screen's grid, as Invoice reads them.
    Private Shared Function Lines(ParamArray items As Object()()) As DataTable
        Dim t As New DataTable()
        ' Every column is typed Object, so each cell keeps the value and type it is given. The row
        ' below fills all 21 columns by position, in this order.
        For Each c In {"Barcode", "ItemName", "G_ID", "Unit_No", "Quantity", "Services", "SalePrice", "P2", "P_Cost", "Discount", "Tax", "P_ID",
                       "Price_Type", "NumberOfPrint", "OldHoldNumber", "QtyInHold", "isFamilyCombo", "IsReplP1P2", "IndexRow", "OfferQty", "OfferPrice"}
            t.Columns.Add(c, GetType(Object))
        Next
        ' i counts the items from 1 and becomes both P_ID and IndexRow, so no two lines of one
        ' table share an index.
        Dim i = 0
        ' Besides the four given values, every line gets G_ID 1, Unit_No 1, P_Cost 1, Tax 15 and
        ' Price_Type 1. It has no services, discount or offer, and its hold fields are null. For
        ' {"1001", "Tea", 2, 5.5}, Quantity is 2 and SalePrice is 5.5.
        For Each it In items
            i += 1
            ' barcode, name, quantity, price
            t.Rows.Add(it(0), it(1), 1, 1, it(2), 0, it(3), 0, 1, 0, 15, i, 1, DBNull.Value, DBNull.Value, DBNull.Value, False, False, i, 0, 0)
        Next
        Return t
    End Function

    ''' <summary>
    ''' Runs the statement inside InFolder so that ConStr(False) finds the fixture database's
    ''' connection. Each call opens its own connection, and Using disposes it. Any SQL error reaches
    ''' the test.
    ''' </summary>
    Private Sub Exec(sql As String)
        fx.InFolder(Sub()
                        Using con As New SqlConnection(POSDataAccess.SharedModule.ConStr(False)), cmd As New SqlCommand(sql, con)
                            con.Open()
                            cmd.ExecuteNonQuery()
                        End Using
                    End Sub)
    End Sub

    <Fact>
    Public Sub SaleIsSavedAndReadBackThroughInvoice()
        fx.InFolder(Sub()
                        Dim inv As New Invoice With {.iCompany_No = 1, .iBranch_No = 1, .iCashier_No = 1, .iCheque_No = "004512345678"}
                        ' AddNew_SalveInv returns 1 for a saved sale and leaves the new number in
                        ' iInv_No, which the reads below use. The two lines total 2 × 5.5 + 1 × 12
                        ' = 23.
                        Dim saved = inv.AddNew_SalveInv(Lines({"1001", "Tea", 2, 5.5}, {"1002", "Cake", 1, 12}), 1, 0, "", 0, 1, "", "", "0", "0", "0", 0, "", 0, 1, 100000, 0, "", "", "",
                                                        False, "0", False, iPaymenttype:=1, OBranchNo:=1)
                        Assert.Equal(1, saved)
                        Dim master = Invoice.GetInvoiceMasterInformationByInvNO(inv.iInv_No, 1, 1)
                        Assert.Equal(1, master.Rows.Count)
                        ' The cheque number set on the Invoice must come back unchanged from the
                        ' master row.
                        Assert.Equal("004512345678", master.Rows(0)("Cheque_No"))
                        Dim slave = Invoice.GetInvoiceSlaveInformationByInvNO(inv.iInv_No, 1, 1)
                        ' The line rows are sorted by barcode before comparing, since the read
                        ' gives them in no set order.
                        Assert.Equal({"1001", "1002"}, slave.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Item_Barcode"))).OrderBy(Function(s) s).ToArray())
                    End Sub)
    End Sub

    <Fact>
    Public Sub HeldOrderKeepsItsLinesVisitorsAndTotalUntilClosed()
        fx.InFolder(Sub()
                        Dim hold As New Hold_Table With {.hHold_Number = 7, .hHold_Status = False, .hVisitorNo = 3, .UserID = 1}
                        ' Status False with 3 visitors opens hold 7 for user 1 before any lines
                        ' are written to it.
                        hold.Update_Status_HoldTable(1, 1, 100000)
                        Dim inv As New Invoice With {.iTable_No = 7}
                        ' The lines are written under table 7, the same number as iTable_No.
                        inv.AddNew_SlaveTable(Lines({"2001", "Soup", 2, 4}, {"2002", "Bread", 1, 1.5}), "", False, 7, 1, 1)

                        Assert.Equal(2, Hold_Table.Get_SlaveTableByHoldNo(7).Rows.Count)
                        Assert.Equal(3, Hold_Table.Get_VisitorNo(7))
                        Dim total = Hold_Table.GetSumOfTablesValues().Select("Table_No = 7")
                        ' The table's sum is 2 × 4 + 1 × 1.5 = 9.5, compared to 3 decimals because
                        ' SumTotal is read as a floating value.
                        Assert.Equal(9.5, CDbl(total(0)("SumTotal")), 3)

                        ' Closing the hold clears its visitor count, which reads back as 0.
                        Hold_Table.Update_StatusByHoldNo(7)
                        Assert.Equal(0, Hold_Table.Get_VisitorNo(7))
                    End Sub)
    End Sub

    <Fact>
    Public Sub EditedDeliveryInvoiceKeepsItsChange()
        fx.InFolder(Sub()
                        Dim inv As New Invoice With {.iCompany_No = 1, .iBranch_No = 1, .iCashier_No = 1}
                        Assert.Equal(1, inv.AddNew_SalveInv(Lines({"4001", "Tea", 2, 5}), 1, 0, "", 0, 1, "", "", "0", "0", "0", 0, "", 0, 1, 100000, 0, "", "", "",
                                                            False, "0", False, iPaymenttype:=1, OBranchNo:=1))
                        ' As the sales screen edits it: total 13 with delivery 3, 20 paid, change 7.
                        Dim edited = Lines({"4001", "Tea", 2, 5})
                        ' Update_SalveInv reads TaxV, ServicesV and DiscountV, which Lines does
                        ' not make, so they are added as 0 on the single row.
                        For Each c In {"TaxV", "ServicesV", "DiscountV"}
                            edited.Columns.Add(c, GetType(Double))
                            edited.Rows(0)(c) = 0
                        Next
                        ' before holds the barcodes and quantities the invoice had before the
                        ' edit, here the same 2 teas as the edited line.
                        Dim before As New DataTable()
                        before.Columns.Add("Barcode")
                        before.Columns.Add("Qty", GetType(Double))
                        before.Rows.Add("4001", 2)
                        ' A second Invoice makes the edit, with the invoice number passed in;
                        ' iPayment_Value 7 is the change the master row must keep.
                        Dim edit As New Invoice With {.iCompany_No = 1, .iBranch_No = 1, .iCashier_No = 1, .iPaid_Value = 13, .iPayment_Value = 7}
                        Assert.Equal(1, edit.Update_SalveInv(inv.iInv_No, edited, 1, 3, "", 0, 1, "", "", "0", "0", "0", 0, "", 0, before, 1, 1, "0", False))
                        ' Payment_Value is compared to 2 decimals.
                        Assert.Equal(7, CDbl(Invoice.GetInvoiceMasterInformationByInvNO(inv.iInv_No, 1, 1).Rows(0)("Payment_Value")), 2)
                    End Sub)
    End Sub

    ' An edit that drops the cake and adds 3 juices puts the cake back in stock and takes the juices out.
    <Fact>
    Public Sub EditedInvoiceReturnsADroppedLineToStockAndTakesAnAddedOne()
        ' Exec opens its own InFolder, so this insert runs before the lambda below and outside it.
        ' Each product starts with 10 in stock.
        Exec("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Price1, P_Unit_No, P_Current_Qnty, CompID, BranchID) VALUES " &
             "(N'4101', N'4101', N'Tea', N'Tea', 5, 1, 10, 1, 1), (N'4102', N'4102', N'Cake', N'Cake', 12, 1, 10, 1, 1), (N'4103', N'4103', N'Juice', N'Juice', 2, 1, 10, 1, 1)")
        fx.InFolder(Sub()
                        Dim inv As New Invoice With {.iCompany_No = 1, .iBranch_No = 1, .iCashier_No = 1}
                        Assert.Equal(1, inv.AddNew_SalveInv(Lines({"4101", "Tea", 2, 5}, {"4102", "Cake", 1, 12}), 1, 0, "", 0, 1, "", "", "0", "0", "0", 0, "", 0, 1, 100000, 0, "", "", "",
                                                            False, "0", False, iPaymenttype:=1, OBranchNo:=1))
                        ' Reads a product's current stock; the id is joined into the SQL text as
                        ' given.
                        Dim stock = Function(id As String) CDbl(fx.Scalar("SELECT P_Current_Qnty FROM Products WHERE P_ID = N'" & id & "'"))
                        ' Stock is read after the original sale, so the checks below measure only
                        ' what the edit moved.
                        Dim cake = stock("4102"), juice = stock("4103")
                        Dim edited = Lines({"4101", "Tea", 2, 5}, {"4103", "Juice", 3, 2})
                        For Each c In {"TaxV", "ServicesV", "DiscountV"}
                            edited.Columns.Add(c, GetType(Double))
                            ' Unlike the single-row tests, both rows need the zero values here.
                            For Each r As DataRow In edited.Rows
                                r(c) = 0
                            Next
                        Next
                        Dim before As New DataTable()
                        before.Columns.Add("Barcode")
                        before.Columns.Add("Qty", GetType(Double))
                        ' Compared with the edited lines, the tea stays at 2, the cake goes from 1
                        ' to none and the juice goes from none to 3.
                        before.Rows.Add("4101", 2)
                        before.Rows.Add("4102", 1)
                        Dim edit As New Invoice With {.iCompany_No = 1, .iBranch_No = 1, .iCashier_No = 1, .iPaid_Value = 34, .iPayment_Value = 0}
                        Assert.Equal(1, edit.Update_SalveInv(inv.iInv_No, edited, 1, 0, "", 0, 1, "", "", "0", "0", "0", 0, "", 0, before, 1, 1, "0", False))
                        ' The cake rises by its old quantity, 1, and the juice falls by its new
                        ' one, 3.
                        Assert.Equal(cake + 1, stock("4102"))
                        Assert.Equal(juice - 3, stock("4103"))
                    End Sub)
    End Sub

    ' An EBT line of an invoice edited as an EBT sale (payment type 11, customer 1000000) is saved without tax.
    <Fact>
    Public Sub EditedEbtSaleSavesItsEbtLineWithoutTax()
        fx.InFolder(Sub()
                        Dim inv As New Invoice With {.iCompany_No = 1, .iBranch_No = 1, .iCashier_No = 1}
                        Assert.Equal(1, inv.AddNew_SalveInv(Lines({"4201", "Milk", 1, 3}), 1, 0, "", 0, 1, "", "", "0", "0", "0", 0, "", 0, 1, 100000, 0, "", "", "",
                                                            False, "0", False, iPaymenttype:=1, OBranchNo:=1))
                        Dim edited = Lines({"4201", "Milk", 1, 3})
                        For Each c In {"TaxV", "ServicesV", "DiscountV"}
                            edited.Columns.Add(c, GetType(Double))
                            edited.Rows(0)(c) = 0
                        Next
                        ' Lines gives every row Tax 15, so the zero asserted below comes from the
                        ' EBT flag together with the edit's payment type and customer, not from
                        ' the input.
                        edited.Columns.Add("EBT", GetType(Boolean))
                        edited.Rows(0)("EBT") = True
                        Dim before As New DataTable()
                        before.Columns.Add("Barcode")
                        before.Columns.Add("Qty", GetType(Double))
                        before.Rows.Add("4201", 1)
                        Dim edit As New Invoice With {.iCompany_No = 1, .iBranch_No = 1, .iCashier_No = 1, .iCustomer_No = 1000000, .ipayment_type_No = 11, .iPaid_Value = 3}
                        Assert.Equal(1, edit.Update_SalveInv(inv.iInv_No, edited, 1, 0, "", 0, 1, "", "", "0", "0", "0", 0, "", 0, before, 1, 1, "0", False))
                        ' The invoice has one line, so Rows(0) is the milk.
                        Assert.Equal(0.0, CDbl(Invoice.GetInvoiceSlaveInformationByInvNO(inv.iInv_No, 1, 1).Rows(0)("Tax_Per")))
                    End Sub)
    End Sub

    ' The licence check reads this point's row of AuthorityToUseTheProgram.
    Private Sub LicenceRow(values As String)
        ' Both tables are emptied and point 1 is written again, so each licence test starts from
        ' one point and at most one licence row. values fills StartDateCode, LastWorktDateCode,
        ' ActivationCode and RemittanceCode in that order and is joined into the SQL as given.
        Exec("DELETE FROM AuthorityToUseTheProgram; DELETE FROM Points_Informations; INSERT INTO Points_Informations (Point_ID) VALUES (1);" &
             If(values Is Nothing, "", " INSERT INTO AuthorityToUseTheProgram (Point_Number, StartDateCode, LastWorktDateCode, ActivationCode, RemittanceCode) VALUES (1, " & values & ")"))
    End Sub

    ' A date in the program's own date-code form (Security.GenerateStartDateCode for another day).
    Private Shared Function DateCode(d As Date) As String
        ' For day 10 of month 3, the day part is (10 + 5) × 2 = 30 and the month part is (3 + 4) ×
        ' 2 = 14.
        Dim day = (d.Day + 5) * 2, month = (d.Month + 4) * 2
        ' The year part, Year × 2 + month − day, is written first, then the month and day parts
        ' with no separators. Month parts run 10 to 32 and day parts 12 to 72, so the code always
        ' ends in four digits, month then day.
        Return CStr(d.Year * 2 + month - day) & CStr(month) & CStr(day)
    End Function

    <Fact>
    Public Sub WithoutALicenceRowTheProgramIsNotActive()
        ' Nothing leaves point 1 without a licence row, for which the check must give -3000.
        LicenceRow(Nothing)
        fx.InFolder(Sub()
                        Assert.Equal(-3000, Security.AuthorityToUseTheProgramInformation())
                        Assert.False(Security.ActivateOrNot())
                    End Sub)
    End Sub

    <Fact>
    Public Sub WithoutAnActivationCodeTheProgramIsNotActive()
        ' Start and last-work codes are both today and the remittance is set; only the activation
        ' code is NULL.
        LicenceRow("'" & DateCode(Date.Today) & "', '" & DateCode(Date.Today) & "', NULL, '12345'")
        fx.InFolder(Sub() Assert.Equal(-2000, Security.AuthorityToUseTheProgramInformation()))
    End Sub

    <Fact>
    Public Sub AClockSetBackBeforTheLastRunStopsTheProgram()
        ' The last recorded run is 3 days ahead of today and the start 10 days back, as if the
        ' clock had been turned back after a run.
        LicenceRow("'" & DateCode(Date.Today.AddDays(-10)) & "', '" & DateCode(Date.Today.AddDays(3)) & "', '1', '12345'")
        fx.InFolder(Sub()
                        Assert.Equal(-1000, Security.AuthorityToUseTheProgramInformation())
                        Assert.False(Security.ActivateOrNot())
                    End Sub)
    End Sub

    <Fact>
    Public Sub SavedInvoiceIsPrintedToTheSpool()
        ' The spool folder lies inside the fixture's folder, and the printout is expected there
        ' through POS_SPOOL.
        Dim spool = IO.Path.Combine(fx.Folder, "spool")
        Environment.SetEnvironmentVariable("POS_SPOOL", spool)
        ' IF NOT EXISTS keeps a single point 1 whether or not a licence test has already written
        ' it. The company is marked under tax, and product 3001 is added for the sale.
        Exec("IF NOT EXISTS (SELECT 1 FROM Points_Informations WHERE Point_ID = 1) INSERT INTO Points_Informations (Point_ID) VALUES (1); " &
             "UPDATE Company_Informations SET Comp_AName = N'متجر', Comp_EName = N'Corner shop', Comp_UnderTax = 1 WHERE Comp_ID = 1; " &
             "INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_Price1, P_Unit_No, CompID, BranchID) VALUES (3001, N'3001', N'عصير', N'Juice', 2, 1, 1, 1)")
        fx.InFolder(Sub()
                        Dim inv As New Invoice With {.iCompany_No = 1, .iBranch_No = 1, .iCashier_No = 1}
                        Assert.Equal(1, inv.AddNew_SalveInv(Lines({"3001", "Juice", 3, 2}), 1, 0, "", 0, 1, "", "", "0", "0", "0", 0, "", 0, 1, 100000, 0, "", "", "",
                                                            False, "0", False, iPaymenttype:=1, OBranchNo:=1))
                        ' The printout is asked for at the point the saved invoice records, read
                        ' back from its master row.
                        Dim point = CInt(Invoice.GetInvoiceMasterInformationByInvNO(inv.iInv_No, 1, 1).Rows(0)("point_No"))
                        PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceID(inv.iInv_No, False, "", point, True, 1, 1)
                    End Sub)
        ' Exactly one file is expected in the spool, and it must contain the sold barcode 3001.
        Dim printed = IO.Directory.GetFiles(spool)
        Assert.Single(printed)
        Assert.Contains("3001", IO.File.ReadAllText(printed(0)))
    End Sub

    ' A tax-exempt buyer's e-invoice (TaxType 2): a line of 2 at 5 with a 16% rate carries no tax,
    ' and the invoice totals 10, as the till charged.
    <Fact>
    Public Sub TaxFreeBuyersElectronicInvoiceCarriesNoTax()
        ' These are the columns the e-invoice builder reads from the invoice lines, with their
        ' names as they stand.
        Dim details As New DataTable()
        For Each c In {"Item_Barcode", "Tax_Per", "Qty", "Sell_Price", "discount_Per", "indexRow", "Ptoducts_Desc"}
            details.Columns.Add(c, GetType(Object))
        Next
        ' One line: barcode 5001, rate 0.16, 2 at 5 and no discount. Taxed, it would come to 10 +
        ' 1.6 = 11.6.
        details.Rows.Add("5001", 0.16, 2, 5, 0, 1, "Tea")
        Dim tax As New TransferInvoiceToTax With {.invoiceNo = 5001, .serialNo = 5001, .invoiceDate = Date.Today, .paymentType = 1, .sellerName = "Corner shop",
                                                  .sellerTaxNumber = 1234, .buyerName = "Embassy", .buyerTaxFree = True, .dtInvoiceDetails = details}
        ' buyerTaxFree is put back to False in Finally, even when the build or its assertion
        ' fails.
        Try
            fx.InFolder(Sub() Assert.True(tax.PreparingElectronicInvoiceNew()))
        Finally
            tax.buyerTaxFree = False
        End Try
        Dim xml As New Xml.XmlDocument()
        ' The XML is written under TaxFilesFolder in the fixture folder and is named from
        ' invoiceNo 5001.
        xml.Load(IO.Path.Combine(fx.Folder, "TaxFilesFolder", "Invoice5001.xml"))
        ' Every TaxAmount must be 0, the first Percent 0 and PayableAmount 10, the bare 2 × 5.
        Assert.All(xml.GetElementsByTagName("cbc:TaxAmount").Cast(Of Xml.XmlNode)(), Sub(n) Assert.Equal("0", n.InnerText))
        Assert.Equal("0", xml.GetElementsByTagName("cbc:Percent")(0).InnerText)
        Assert.Equal("10", xml.GetElementsByTagName("cbc:PayableAmount")(0).InnerText)
    End Sub


    ' A return whose header is not saved (its reference invoice number is no number) writes none of
    ' its lines, which the next return, taking the same number, would otherwise carry.
    <Fact>
    Public Sub ReturnWhoseHeaderIsNotSavedWritesNoLines()
        Dim no As Integer
        Try
            ' The lambda captures no, so whatever number the call leaves in it is the one counted
            ' below.
            fx.InFolder(Sub() Assert.False(ReturnsProduct.AddNew_SalveInv(no, Lines({"4201", "Tea", 1, 5}), 1, 1, 1, 1, 1, "A7", 1, 1, 0)))
            Assert.Equal(0, CInt(fx.Scalar("SELECT COUNT(*) FROM SlaveReturnsProduct WHERE Slave_No = " & no)))
        Finally
            ' The return lines of barcode 4201 are removed even if an assertion fails, so later
            ' returns start without them.
            Exec("DELETE FROM SlaveReturnsProduct WHERE Item_Barcode = N'4201'")
        End Try
    End Sub

    ' The automated deletion of the hold tables takes the program's branch's holds from 1000 on.
    <Fact>
    Public Sub AutomatedHoldDeletionTakesTheProgramsBranchsHolds()
        ' Two holds from 1000 on, with status 1, in company 1 and branch 1, which the constructor
        ' makes the program's.
        Exec("INSERT INTO Hold_Table (Hold_Number, Hold_Status, CompID, BranchID) VALUES (1001, 1, 1, 1)")
        Exec("INSERT INTO Hold_Table (Hold_Number, Hold_Status, CompID, BranchID) VALUES (1002, 1, 1, 1)")
        fx.InFolder(Sub()
                        ' Call is needed to invoke a method on a New expression as a statement.
                        ' Both classes' deletions run, and neither hold may remain afterwards.
                        Call New A_SharedClass().AutomatedDeletionHold_Table()
                        Call New clsShared().AutomatedDeletionHold_Table()
                        Assert.Equal(0, CInt(fx.Scalar("SELECT COUNT(*) FROM Hold_Table WHERE Hold_Number IN (1001, 1002)")))
                    End Sub)
    End Sub
End Class
