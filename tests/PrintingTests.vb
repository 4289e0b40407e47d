Imports System.IO
Imports System.Data.SqlClient
Imports POSBuissnes

' What 004 prints reaches the spool folder (POS_SPOOL): the Crystal stand-in writes each printed report
' there, and the spooler stand-in (stubs/Win32Native) logs each cash-drawer kick there. Both classes are
' in collections that run apart, so that no two tests change the working folder or POS_SPOOL at once.
Friend Module Spool
    ''' <summary>
    ''' Builds a folder path under the temp directory that is unique per call, using a GUID in "N"
    ''' form, and points POS_SPOOL at it. It does not create the folder. The test for an unknown
    ''' invoice therefore checks Directory.Exists before GetFiles, which would throw on a missing
    ''' folder.
    ''' </summary>
    Public Function NewSpool() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "pos-spool-" & Guid.NewGuid().ToString("N"))
        ' The variable is set for the whole process. Each call swaps in an empty folder, so a
        ' test's Single() lookup sees only files written after its own NewSpool call.
        Environment.SetEnvironmentVariable("POS_SPOOL", folder)
        Return folder
    End Function
End Module

''' <summary>
''' The constructor takes the collection's shared WizardDatabase fixture. Rows these tests insert
''' stay visible to later tests in the same collection, so each test uses its own invoice and group
''' numbers.
''' </summary>
<Collection("WizardDatabase")>
Public Class ReportPrintingTests
    Private ReadOnly fx As WizardDatabase

    ''' <summary>
    ''' xUnit builds a new instance for each test. The shared company and branch IDs are reset to 1
    ''' before every test, matching the CompID and BranchID of 1 in all the inserts below.
    ''' </summary>
    Public Sub New(fixture As WizardDatabase)
        fx = fixture
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
    End Sub

    <Fact>
    Public Sub GiftVoucherSlipCarriesTheLastVoucherAndItsExpiry()
        ' The spool is set before any printing so the slip lands in this test's folder.
        Dim spool = NewSpool()
        fx.InFolder(Sub()
                        ' Renames company 1 before printing. Against the shared database, the new
                        ' name stays in place for later tests.
                        Using con As New SqlConnection(POSDataAccess.SharedModule.ConStr(False)), cmd As New SqlCommand("UPDATE Company_Informations SET Comp_EName = @name WHERE Comp_ID = 1", con)
                            cmd.Parameters.AddWithValue("@name", "Corner Cafe")
                            con.Open()
                            cmd.ExecuteNonQuery()
                        End Using
                        Dim voucher As New GiftVoucher
                        ' Two vouchers are added in order, GV-0001 then GV-0002, both dated today.
                        ' The slip must hold only the second one.
                        voucher.AddNew_GiftVoucher(1, "GV-0001", "Rana", "0790000001", 25, Date.Today, "cashier", "", "", "", 1, "")
                        voucher.AddNew_GiftVoucher(2, "GV-0002", "Omar", "0790000002", 40, Date.Today, "cashier", "", "", "", 1, "")

                        PrintCrystalReport.PrintGiftVoucher()
                    End Sub)

        ' Single() throws if the spool holds no file or several, so the gift voucher print must
        ' write exactly one report.
        Dim slip = File.ReadAllText(Directory.GetFiles(spool).Single())
        Assert.Contains("Report: GiftVoucherCRArabic", slip)
        ' The voucher was added with Date.Today, and the slip must show that same day as EndDate
        ' in yyyy-MM-dd form.
        Assert.Contains("EndDate = " & Date.Today.ToString("yyyy-MM-dd"), slip)
        ' One row proves the report was narrowed to the last voucher rather than listing both.
        Assert.Contains("(1 rows)", slip)
        Assert.Contains("GV-0002", slip)
        Assert.DoesNotContain("GV-0001", slip)
    End Sub

    ' The order receipt that the sale prints after its save (PrintTheLastInvoice) lists the saved
    ' invoice's lines of this company and branch.
    <Fact>
    Public Sub OrderReceiptOfTheSavedSaleListsItsLines()
        ' Group 96, invoice 76 and its single line are tied together by Sub_Cat_ID 96 and Inv_No
        ' 76, all for company 1 and branch 1.
        fx.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, IsVisible, IsCombo, CompID, BranchID) VALUES (96, N'Wraps', N'Wraps', 1, 1, 0, 1, 1)")
        fx.Scalar("INSERT INTO MasterInvoice (Invoice_No, Sell_Date, Sell_Time, Cashier_No, point_No, Branch_No, Company_No, Customer_No, Order_Type_No, Paid_Value, payment_type_No, CompID, BranchID) VALUES (76, CONVERT(Date, SYSDATETIME()), SYSDATETIME(), 1, 1, 1, 1, 1, 1, 7, 1, 1, 1)")
        fx.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, Item_Barcode, Unit_Price, Sell_Price, Qty, Ptoducts_Desc, Sub_Cat_ID, IndexRow, CompID) VALUES (76, 1, 1, N'9601', 1, 3.5, 2, N'Falafel', 96, 1, 1)")
        Dim spool = NewSpool()
        ' The invoice number 76 inserted above is the third argument.
        fx.InFolder(Sub() PrintCrystalReport.PrintTheLastInvoice(-1, 1, 76))
        Dim receipt = File.ReadAllText(Directory.GetFiles(spool).Single())
        Assert.Contains("Falafel", receipt)
    End Sub

    ' With the order split by printer, a group that has only a secondary printer gets its ticket there,
    ' named after that printer, also when the group before it printed on its own category printer.
    <Fact>
    Public Sub SplitOrderPrintsTheSecondaryPrinterTicketAfterACategoryPrinterGroup()
        ' Group 90 has its own category printer Bar plus the secondary Pass. Group 91 has an empty
        ' category printer and only Pass.
        fx.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Sub_Cat_Printer, Secondary_Printer, CompID, BranchID) VALUES (90, N'Grill', N'Grill', N'Bar', N'Pass', 1, 1)")
        fx.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Sub_Cat_Printer, Secondary_Printer, CompID, BranchID) VALUES (91, N'Tea', N'Tea', N'', N'Pass', 1, 1)")
        fx.Scalar("INSERT INTO MasterInvoice (Invoice_No, Sell_Date, Sell_Time, Cashier_No, point_No, Branch_No, Company_No, Customer_No, Order_Type_No, Paid_Value, payment_type_No, CompID, BranchID) VALUES (79, CONVERT(Date, SYSDATETIME()), SYSDATETIME(), 1, 1, 1, 1, 1, 1, 9, 1, 1, 1)")
        ' Kebab in group 90 has IndexRow 1 and Mint Tea in group 91 has IndexRow 2, so the
        ' Pass-only group follows the category-printer group.
        fx.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, Item_Barcode, Unit_Price, Sell_Price, Qty, Ptoducts_Desc, Sub_Cat_ID, IndexRow, CompID) VALUES (79, 1, 1, N'9001', 1, 6, 1, N'Kebab', 90, 1, 1)")
        fx.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, Item_Barcode, Unit_Price, Sell_Price, Qty, Ptoducts_Desc, Sub_Cat_ID, IndexRow, CompID) VALUES (79, 1, 1, N'9101', 1, 3, 1, N'Mint Tea', 91, 2, 1)")
        ' SharedModule is reached by reflection through its full type name. Its properties are
        ' shared, so Nothing is passed as the target.
        Dim split = GetType(PrintCrystalReport).Assembly.GetType("POSBuissnes.SharedModule").GetProperty("SplitCustomerOrder")
        ' The old split setting is kept so the Finally block can put it back. Otherwise True would
        ' carry into later tests of the collection.
        Dim was = split.GetValue(Nothing), spool = NewSpool()
        split.SetValue(Nothing, True)
        Try
            fx.InFolder(Sub() PrintCrystalReport.PrintTheLastInvoice(-1, 1, 79))
        Finally
            split.SetValue(Nothing, was)
        End Try
        ' Line endings are normalised to LF so the assertion can end its expected text with vbLf
        ' whatever the report writer used.
        Dim tickets = Directory.GetFiles(spool).Select(Function(f) File.ReadAllText(f).Replace(vbCrLf, vbLf)).ToList()
        ' At least one ticket must hold Mint Tea with a printer line of exactly Pass. The trailing
        ' vbLf rules out a longer name that merely starts with Pass.
        Assert.Contains(tickets, Function(t) t.Contains("Mint Tea") AndAlso t.Contains("  PrinterName = Pass" & vbLf))
    End Sub

    ' An invoice number with no rows prints nothing and does not throw.
    <Fact>
    Public Sub InvoiceOfAnUnknownNumberPrintsNothing()
        Dim spool = NewSpool()
        fx.InFolder(Sub() PrintCrystalReport.PrintDetailsOfInvoiceByInvoiceID_FromRestMain(98765, 1, False))
        ' This passes whether the spool folder was never created or was created but left empty.
        Assert.False(Directory.Exists(spool) AndAlso Directory.GetFiles(spool).Any())
    End Sub

    ' The daily report of one cashier with no sales in the range is still built.
    <Fact>
    Public Sub DailyReportOfACashierWithoutSalesIsBuilt()
        ' Both dates are five years back, giving a range with no sales. The two ":" arguments are
        ' start and end times left empty.
        fx.InFolder(Sub() Assert.NotNull(PrintCrystalReport.PrintDailyReportToSalesProducts(Date.Today.AddYears(-5).ToShortDateString, Date.Today.AddYears(-5).ToShortDateString, 1, 1, ":", ":", 1)))
    End Sub

    ' The expense report is printed whole, not cut after page 5.
    <Fact>
    Public Sub ExpenseReportPrintsEveryPage()
        Dim spool = NewSpool()
        fx.InFolder(Sub() PrintCrystalReport.FillTheCrystal_TotalExpenseType(Date.Today.ToShortDateString, Date.Today.ToShortDateString, 1, ":", ":", 0, -1))
        ' Exactly one report file must exist, and its page line must read 0-0 rather than a
        ' bounded range.
        Assert.Contains("Pages: 0-0", File.ReadAllText(Directory.GetFiles(spool).Single()))
    End Sub

    ' The total-sales-by-payment-type report shows how many delivery orders there were, not their value.
    <Fact>
    Public Sub SalesByPaymentTypeReportCountsTheDeliveryOrders()
        ' One dispatch row on 2001-03-04 with NetTotal 40. A count gives 1 while a sum would give
        ' 40, so the assertion tells the two apart.
        fx.Scalar("INSERT INTO DriverDispatch (ID, D_Date, NetTotal, CompID, BranchID) VALUES (9401, '2001-03-04', 40, 1, 1)")
        ' ToShortDateString follows the current culture, like the other date strings these report
        ' methods receive.
        Dim day = New Date(2001, 3, 4).ToShortDateString
        Dim spool = NewSpool()
        ' The 40 passed here equals the dispatch value, so a report showing the value would print
        ' 40 where 1 is expected.
        fx.InFolder(Sub() PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsType(day, day, -1, -1, ":", ":", 0, 40, 0, False, False, True, 0, "", 0, 0, 0, 0, 0, -1))
        Assert.Contains("  CountOfDileveryOrder = 1" & vbLf, File.ReadAllText(Directory.GetFiles(spool).Single()).Replace(vbCrLf, vbLf))
    End Sub

    ' The detailed sales-by-payment-type report of a day whose start and end times were left empty (":") is built.
    <Fact>
    Public Sub SalesByPaymentTypeReportWithoutTimesIsBuilt()
        fx.InFolder(Sub() Assert.NotNull(PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsTypeDetail(Date.Today.ToShortDateString, Date.Today.ToShortDateString, -1, -1, ":", ":", 0, 0, 0, False, False, True, 0, "", 0, 0, 0, 0, 0, -1)))
    End Sub

    ' Above the daily limit (setting 199) the order receipt takes its number from the counter file.
    ' A stored count already above the limit, as after the limit was lowered, starts again at 1.
    <Fact>
    Public Sub OrderCounterAboveALoweredLimitStartsAgainAtOne()
        fx.Scalar("INSERT INTO MasterInvoice (Invoice_No, Sell_Date, Sell_Time, Cashier_No, point_No, Branch_No, Company_No, Customer_No, Order_Type_No, Paid_Value, payment_type_No, CompID, BranchID) VALUES (77, CONVERT(Date, SYSDATETIME()), SYSDATETIME(), 1, 1, 1, 1, 1, 1, 4, 1, 1, 1)")
        fx.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, Item_Barcode, Unit_Price, Sell_Price, Qty, Ptoducts_Desc, Sub_Cat_ID, IndexRow, CompID) VALUES (77, 1, 1, N'9602', 1, 4, 1, N'Hummus', 1, 1, 1)")
        Dim ids As New DataTable
        fx.InFolder(Sub()
                        ' Reads the setting IDs of point 1 in ID order, so a row index stands for
                        ' the setting's position.
                        Using da As New SqlDataAdapter("SELECT ID FROM SettingsProgram WHERE PointNumber = 1 AND CompID = 1 AND BranchID = 1 ORDER BY ID", POSDataAccess.SharedModule.ConStr(False))
                            da.Fill(ids)
                        End Using
                    End Sub)
        ' Rows(199) is zero-based, meaning the 200th setting row; fewer rows would throw. The {0}
        ' placeholder takes the status written later.
        Dim limit = "UPDATE SettingsProgram SET Status = N'{0}' WHERE ID = " & ids.Rows(199)(0).ToString
        ' The current status is captured so the Finally block restores it even if printing throws.
        Dim before = fx.Scalar("SELECT Status FROM SettingsProgram WHERE ID = " & ids.Rows(199)(0).ToString)
        fx.Scalar(String.Format(limit, 5))
        ' A stored count of 9 against the limit of 5 set just before is the over-limit case. The
        ' receipt must then read OrderNumber = 1.
        File.WriteAllText(Path.Combine(fx.Folder, "InvoiceCount.txt"), "9")
        Dim spool = NewSpool()
        Try
            fx.InFolder(Sub() PrintCrystalReport.PrintOrder_PriceWithoutTDS_Print(True, True, 77, 1, "", False))
        Finally
            fx.Scalar(String.Format(limit, before))
        End Try
        Assert.Contains("  OrderNumber = 1" & vbLf, File.ReadAllText(Directory.GetFiles(spool).Single()).Replace(vbCrLf, vbLf))
    End Sub

    ' A line added to a printed hold of a timed table goes, with one ticket per kitchen printer,
    ' on the ticket of the printer that its group is routed to (PrintHoldCrystalReporAutoRepairt).
    <Fact>
    Public Sub AddedHoldLineIsOnItsKitchenPrinterTicketForATimedTable()
        fx.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Sub_Cat_Printer, CompID, BranchID) VALUES (97, N'Grill', N'Grill', N'POS', 1, 1)")
        ' Table 97 already holds a Shish line of group 97 with NumberOfPrint 1.
        fx.Scalar("INSERT INTO SlaveTable (Table_No, Ptoducts_Desc, Sub_Cat_ID, Qty, NumberOfPrint, CompID, BranchID) VALUES (97, N'Shish', 97, 2, 1, 1, 1)")
        Dim lines As New DataTable
        ' Columns are typed Object so one row can carry DBNull, numbers, strings and a Boolean.
        ' Rows.Add fills them by position, so this order must match the values below.
        For Each c In {"ItemName", "Quantity", "QtyInHold", "NumberOfPrint", "IndexRow", "SalePrice", "Barcode", "G_ID", "Unit_No", "Services", "P_Cost", "Discount", "Tax", "Price_Type", "P_ID", "OldHoldNumber", "isFamilyCombo"}
            lines.Columns.Add(c, GetType(Object))
        Next
        ' The values are positional: Shish, quantity 2, QtyInHold DBNull, NumberOfPrint 1, and so
        ' on down to isFamilyCombo False.
        lines.Rows.Add("Shish", 2, DBNull.Value, 1, 0, 4.5, "9701", 97, 1, 0, 1, 0, 0, 1, 9701, 0, False)
        Dim settings = GetType(PrintCrystalReport).Assembly.GetType("POSBuissnes.SharedModule")
        Dim hold = settings.GetProperty("PrintHold"), kind = settings.GetProperty("PrintTypeOfKitchenPrinterName")
        ' Both shared properties are saved together and written back one by one in Finally.
        Dim was = {hold.GetValue(Nothing), kind.GetValue(Nothing)}
        Dim spool = NewSpool()
        Try
            hold.SetValue(Nothing, 1)
            kind.SetValue(Nothing, 0)
            ' Printing runs with this parameter call using 5. Finally calls it again with -1.
            PrintCrystalReport.SetTheParameterForInternalCrystalReportsWithTime("", "", "", 5)
            fx.InFolder(Sub() PrintCrystalReport.PrintHoldCrystalReporAutoRepairt(lines, 97, "", 1, "T", ""))
        Finally
            hold.SetValue(Nothing, was(0))
            kind.SetValue(Nothing, was(1))
            PrintCrystalReport.SetTheParameterForInternalCrystalReportsWithTime("", "", "", -1)
        End Try
        Assert.Contains("Shish", File.ReadAllText(Directory.GetFiles(spool).Single()))
    End Sub

    ' With one slip per kitchen printer, the maintenance slip of a new hold goes to the printer that
    ' its group is routed to, not to the configured hold printer (PrintHoldMaintenanceCrystalReport).
    <Fact>
    Public Sub MaintenanceHoldSlipGoesToItsKitchenPrinter()
        fx.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Sub_Cat_Printer, CompID, BranchID) VALUES (6481, N'Bay', N'Bay', N'POS', 1, 1)")
        ' Unlike the timed-table test, the hold row here has no NumberOfPrint, and the DataTable
        ' row passes DBNull for it.
        fx.Scalar("INSERT INTO SlaveTable (Table_No, Ptoducts_Desc, Sub_Cat_ID, Qty, CompID, BranchID) VALUES (6481, N'Brake pads', 6481, 1, 1, 1)")
        Dim lines As New DataTable
        For Each c In {"ItemName", "Quantity", "QtyInHold", "NumberOfPrint", "IndexRow", "SalePrice", "Barcode", "G_ID", "Unit_No", "Services", "P_Cost", "Discount", "Tax", "Price_Type", "P_ID", "OldHoldNumber", "isFamilyCombo"}
            lines.Columns.Add(c, GetType(Object))
        Next
        lines.Rows.Add("Brake pads", 1, DBNull.Value, DBNull.Value, 0, 30, "6481", 6481, 1, 0, 1, 0, 0, 1, 6481, 0, False)
        Dim ids As New DataTable
        fx.InFolder(Sub()
                        Using da As New SqlDataAdapter("SELECT ID FROM SettingsProgram WHERE PointNumber = 1 AND CompID = 1 AND BranchID = 1 ORDER BY ID", POSDataAccess.SharedModule.ConStr(False))
                            da.Fill(ids)
                        End Using
                    End Sub)
        ' {0} is the setting ID and {1} the status. The order is the reverse of the limit string
        ' in the counter test.
        Dim setting = "UPDATE SettingsProgram SET Status = N'{1}' WHERE ID = {0}"
        ' Rows 211 and 215 are the 212th and 216th settings of point 1, in ID order. Their
        ' statuses are saved for restoring.
        Dim was = {fx.Scalar("SELECT Status FROM SettingsProgram WHERE ID = " & ids.Rows(211)(0).ToString), fx.Scalar("SELECT Status FROM SettingsProgram WHERE ID = " & ids.Rows(215)(0).ToString)}
        Dim kind = GetType(PrintCrystalReport).Assembly.GetType("POSBuissnes.SharedModule").GetProperty("PrintTypeOfKitchenPrinterName")
        Dim wasKind = kind.GetValue(Nothing), spool = NewSpool()
        Try
            fx.Scalar(String.Format(setting, ids.Rows(211)(0), 1))
            ' The configured hold printer is set to Counter, so the slip has to show the group's
            ' printer POS instead.
            fx.Scalar(String.Format(setting, ids.Rows(215)(0), "Counter"))
            kind.SetValue(Nothing, 0)
            fx.InFolder(Sub() PrintCrystalReport.PrintHoldMaintenanceCrystalReport(lines, 6481, "", 1, "T", 0, 0, 1, 1))
        Finally
            kind.SetValue(Nothing, wasKind)
            fx.Scalar(String.Format(setting, ids.Rows(211)(0), was(0)))
            fx.Scalar(String.Format(setting, ids.Rows(215)(0), was(1)))
            ' Clears table 6481 from SlaveTable and TempSlaveTable and removes the group, so later
            ' tests of the collection do not see them.
            fx.Scalar("DELETE FROM SlaveTable WHERE Table_No = 6481")
            fx.Scalar("DELETE FROM TempSlaveTable WHERE Table_No = 6481")
            fx.Scalar("DELETE FROM SubCategories WHERE Sub_Cat_ID = 6481")
        End Try
        Dim slip = File.ReadAllText(Directory.GetFiles(spool).Single())
        Assert.Contains("Brake pads", slip)
        ' Ending the match with Environment.NewLine requires the printer value to be exactly POS.
        Assert.Contains("Printer: POS" & Environment.NewLine, slip)
    End Sub

    ' With the order split by printer, the auto-repair slip of each sub-category printer, the
    ' second one too, takes the auto-repair layout (PrintTheLastInvoiceAutoRepair1111).
    <Fact>
    Public Sub SplitAutoRepairSlipsAllTakeTheAutoRepairLayout()
        For Each g In {6431, 6432}
            ' Each of groups 6431 and 6432 has its own printer, Bay6431 and Bay6432, and one line
            ' on invoice 64310.
            fx.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Sub_Cat_Printer, CompID, BranchID) VALUES (" & g & ", N'Bay', N'Bay', N'Bay" & g & "', 1, 1)")
            fx.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, Item_Barcode, Unit_Price, Sell_Price, Qty, Ptoducts_Desc, Sub_Cat_ID, IndexRow, CompID) VALUES (64310, 1, 1, N'" & g & "', 1, 5, 1, N'Job " & g & "', " & g & ", 1, 1)")
        Next
        fx.Scalar("INSERT INTO MasterInvoice (Invoice_No, Sell_Date, Sell_Time, Cashier_No, point_No, Branch_No, Company_No, Customer_No, Order_Type_No, Paid_Value, payment_type_No, CompID, BranchID) VALUES (64310, CONVERT(Date, SYSDATETIME()), SYSDATETIME(), 1, 1, 1, 1, 1, 1, 10, 1, 1, 1)")
        Dim split = GetType(PrintCrystalReport).Assembly.GetType("POSBuissnes.SharedModule").GetProperty("SplitCustomerOrder")
        Dim was = split.GetValue(Nothing), spool = NewSpool()
        split.SetValue(Nothing, True)
        Try
            fx.InFolder(Sub() PrintCrystalReport.PrintTheLastInvoiceAutoRepair1111(-1, 1, ""))
        Finally
            split.SetValue(Nothing, was)
            fx.Scalar("DELETE FROM MasterInvoice WHERE Invoice_No = 64310")
        End Try
        ' Takes the first line starting with "Layout: " from each spool file. First throws if any
        ' file lacks one.
        Dim layouts = Directory.GetFiles(spool).Select(Function(f) File.ReadAllLines(f).First(Function(l) l.StartsWith("Layout: "))).ToList()
        ' Two files means one slip per group printer, so the second printer's slip is checked as
        ' well.
        Assert.Equal(2, layouts.Count)
        Assert.All(layouts, Sub(l) Assert.Contains("AutoRepair", l))
    End Sub

    ' The kitchen ticket of the last order lists this till's lines only, not those of another
    ' till's invoice with the same number (Get_ItemOfLastOrderByGroupNumber).
    <Fact>
    Public Sub LastOrderKitchenTicketHoldsOnlyThisTillsLines()
        fx.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Sub_Cat_Printer, CompID, BranchID) VALUES (6439, N'Soup', N'Soup', N'K6439', 1, 1)")
        For Each till In {1, 2}
            ' Both tills save an invoice numbered 64390, each with a line named after its till,
            ' under the same group and printer K6439.
            fx.Scalar("INSERT INTO MasterInvoice (Invoice_No, Sell_Date, Sell_Time, Cashier_No, point_No, Branch_No, Company_No, Customer_No, Order_Type_No, Paid_Value, payment_type_No, CompID, BranchID) VALUES (64390, CONVERT(Date, SYSDATETIME()), SYSDATETIME(), 1, " & till & ", 1, 1, 1, 1, 5, 1, 1, 1)")
            fx.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, Item_Barcode, Unit_Price, Sell_Price, Qty, Ptoducts_Desc, Sub_Cat_ID, IndexRow, CompID) VALUES (64390, " & till & ", 1, N'6439', 1, 5, 1, N'Soup of till " & till & "', 6439, 1, 1)")
        Next
        Dim lines As DataTable = Nothing
        Try
            ' The lambda assigns the outer variable, so the result is still available after the
            ' Finally deletes the master rows.
            fx.InFolder(Sub() lines = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfLastOrderByGroupNumber("K6439", 1, 1))
        Finally
            fx.Scalar("DELETE FROM MasterInvoice WHERE Invoice_No = 64390")
        End Try
        ' The distinct line names must be exactly till 1's, so no line from till 2's invoice of
        ' the same number may appear.
        Assert.Equal({"Soup of till 1"}, lines.Rows.Cast(Of DataRow)().Select(Function(r) r("Ptoducts_Desc").ToString()).Distinct().ToArray())
    End Sub
End Class

''' <summary>
''' This class takes no fixture. It only points POS_SPOOL at a new folder per test.
''' </summary>
<Collection("WorkingFolder")>
Public Class CashDrawerTests
    <Fact>
    Public Sub CashDrawerKickGoesToTheCashPrinter()
        Dim spool = NewSpool()

        ' True means the kick was sent. The log file in the spool then records the raw job.
        Assert.True(OpenCashDrawer.OpenCashDrawerFunction("POS-80"))

        ' Printer name, document name, RAW data type and the exact byte string must all appear on
        ' one log line.
        Assert.Contains("printer=POS-80 doc=OpenDrawer type=RAW bytes=1B 70 30 37 79", File.ReadAllText(Path.Combine(spool, "cashdrawer.log")))
    End Sub

    <Fact>
    Public Sub XpsWriterGetsNoDrawerKick()
        Dim spool = NewSpool()

        ' False for this printer name, and the log file must not exist at all, so no job was sent.
        Assert.False(OpenCashDrawer.OpenCashDrawerFunction("Microsoft XPS Document Writer"))

        Assert.False(File.Exists(Path.Combine(spool, "cashdrawer.log")))
    End Sub
End Class
