Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports POSDataAccess
Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' Prints kitchen tickets for a held order and keeps the temporary order rows for that hold in
    ''' step with dtInformation. Each dtInformation row must carry every column read below, from
    ''' SalePrice through isFamilyCombo. Printing happens only when PrintHold is 1; the temp rows
    ''' are written either way.
    ''' </summary>
    Public Shared Sub PrintHoldMaintenanceCrystalReport1111(ByVal dtInformation As DataTable, ByVal HoldNumber As Integer, ByVal CustomerName As String, ByVal OrderNo As Integer, ByVal LetterInTheHoldBuissnes As String, ByVal WaterID As Integer, ByVal TabelSetNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        ' dtInfo feeds the new-order ticket. dtInfo_With_NewItem and dtInfo_With_DeletedItem drive
        ' two things: the code-3 and code-2 temp-row writes, and the two change tickets. Within
        ' this method only GetTable fills any of the three tables. Nothing else here adds rows to
        ' them or removes rows from them before they are printed.
        Dim dtInfo, dtInfo_With_NewItem, dtInfo_With_DeletedItem As DataTable
        Dim ds, dsCustomer As DataSet
        ' IsNewItemAdded is passed to GetTable and is not read anywhere else in this method, so
        ' only GetTable can act on it.
        Dim IsNewItemAdded As Boolean
        ' IsAddMoreItem records whether any kitchen row matched the current new-item row. It is
        ' reset for each new-item row, so a match on one row never suppresses the placeholder for
        ' the next.
        Dim IsAddMoreItem As Boolean = False
        ' Every ticket reads Rows(0) of this result without checking, so at least one company row
        ' must exist before anything is printed.
        ds = Company.GetAll_CompanyInformations()
        ' The customer lookup runs even when CustomerName is empty. Its Rows(0) is read only for a
        ' non-empty name, and only on the two single-printer tickets that set CusTPhone. The
        ' per-printer tickets never read it.
        dsCustomer = Customer.GetCustomerTreeInformations_ByName(CustomerName, CompID, BranchID)
        Static dtInformationKitchen As DataTable = dtInformation
        ' dtInfo and the two change tables start as Nothing and their Rows are read right after
        ' this call, so it must assign all three.
        GetTable(dtInfo, dtInfo_With_NewItem, dtInfo_With_DeletedItem, dtInformation, HoldNumber, IsNewItemAdded)
        ' With an empty dtInformation the rebuild is skipped, so the hold's existing temp rows are
        ' left untouched. In that case the new-item loop below finds no kitchen rows and writes
        ' only placeholders, and the deleted-item loop writes nothing.
        If dtInformation.Rows.Count > 0 Then
            ' Neither new nor deleted items means the hold's temp rows are rebuilt from scratch.
            ' The delete must come first, or each row would be stored twice. Every row is written
            ' with order number 1, and its index in dtInformation is its position.
            If dtInfo_With_NewItem.Rows.Count = 0 AndAlso dtInfo_With_DeletedItem.Rows.Count = 0 Then
                InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)
                For iRow As Integer = 0 To dtInformation.Rows.Count - 1
                    ' This first-time write goes through AddNewTempSlaveWaterTableFirstTime and
                    ' passes no code after the order number. The change writes below use
                    ' AddNewTempSlaveWaterTable with an extra code of 3 or 2. The True before
                    ' Price_Type and the False after CustomerName are the same literals in all
                    ' three writes.
                    InvoiceDataAcces.AddNewTempSlaveWaterTableFirstTime(dtInformation.Rows(iRow)("SalePrice"), HoldNumber, dtInformation.Rows(iRow)("Barcode"), dtInformation.Rows(iRow)("ItemName"), dtInformation.Rows(iRow)("G_ID"), dtInformation.Rows(iRow)("Unit_No"), dtInformation.Rows(iRow)("Quantity"), dtInformation.Rows(iRow)("Services"), dtInformation.Rows(iRow)("P_Cost"), dtInformation.Rows(iRow)("Discount"), dtInformation.Rows(iRow)("Tax"), True, dtInformation.Rows(iRow)("Price_Type"), dtInformation.Rows(iRow)("P_ID"), dtInformation.Rows(iRow)("NumberOfPrint"), dtInformation.Rows(iRow)("OldHoldNumber"), dtInformation.Rows(iRow)("QtyInHold"), iRow, dtInformation.Rows(iRow)("isFamilyCombo"), CustomerName, False, 1, WaterID, TabelSetNo)
                Next
            End If
        End If
        ' The order number is read once, before the loop, so every row written in this pass shares
        ' it. These rows are written with code 3.
        If dtInfo_With_NewItem.Rows.Count > 0 Then
            ' The deleted-item block asks GetMaxOrderNo again after these writes. So the two
            ' passes share an order number only if the code-3 rows written here do not change what
            ' GetMaxOrderNo returns for this hold.
            Dim OrderNoOfOneHold As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For iRow As Integer = 0 To dtInfo_With_NewItem.Rows.Count - 1
                ' Example: new items Tea and Juice, with kitchen rows Tea (Quantity 1) and Cake
                ' (Quantity 0). For iRow 0 (Tea), both kitchen rows pass, giving two code-3 writes
                ' and no placeholder. For iRow 1 (Juice), nothing matches and Cake is not retried,
                ' so one placeholder is written.
                IsAddMoreItem = False
                ' Every kitchen row is scanned for each new-item row, and each match writes its
                ' own row. Two kitchen lines named Tea give two code-3 rows for one new Tea item.
                ' Two new-item rows named Tea each write the kitchen Tea row again.
                For iKitchenItem As Integer = 0 To dtInformation.Rows.Count - 1
                    ' Rows match on ItemName against Product_Desc. A kitchen row whose Quantity is
                    ' 0 also passes, but only for the first new-item row, so it is written once.
                    If dtInformation.Rows(iKitchenItem)("ItemName") = dtInfo_With_NewItem.Rows(iRow)("Product_Desc") Or (iRow = 0 AndAlso dtInformation.Rows(iKitchenItem)("Quantity") = 0) Then
                        ' The position argument is iKitchenItem, the row's index in dtInformation,
                        ' not iRow. So a written row keeps the position it has in the kitchen
                        ' table, as in the rebuild.
                        InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(iKitchenItem)("SalePrice"), HoldNumber, dtInformation.Rows(iKitchenItem)("Barcode"), dtInformation.Rows(iKitchenItem)("ItemName"), dtInformation.Rows(iKitchenItem)("G_ID"), dtInformation.Rows(iKitchenItem)("Unit_No"), dtInformation.Rows(iKitchenItem)("Quantity"), dtInformation.Rows(iKitchenItem)("Services"), dtInformation.Rows(iKitchenItem)("P_Cost"), dtInformation.Rows(iKitchenItem)("Discount"), dtInformation.Rows(iKitchenItem)("Tax"), True, dtInformation.Rows(iKitchenItem)("Price_Type"), dtInformation.Rows(iKitchenItem)("P_ID"), dtInformation.Rows(iKitchenItem)("NumberOfPrint"), dtInformation.Rows(iKitchenItem)("OldHoldNumber"), dtInformation.Rows(iKitchenItem)("QtyInHold"), iKitchenItem, dtInformation.Rows(iKitchenItem)("isFamilyCombo"), CustomerName, False, OrderNoOfOneHold, 3, WaterID, TabelSetNo)
                        IsAddMoreItem = True
                    End If
                Next
                ' If no kitchen row matched, a placeholder row is written from the new-item row's
                ' name, sub-category and quantity, with zero price, cost and barcode.
                If Not IsAddMoreItem Then
                    ' Example: a new item Juice with SubCategorieId 4, P_Qty 2 and no kitchen
                    ' match is written with price 0 and barcode 0. It has 4 in the slot the other
                    ' writes fill from G_ID, quantity 2, position 0, and the shared order number
                    ' with code 3.
                    InvoiceDataAcces.AddNewTempSlaveWaterTable(0, HoldNumber, 0, dtInfo_With_NewItem.Rows(iRow)("Product_Desc"), dtInfo_With_NewItem.Rows(iRow)("SubCategorieId"), 0, dtInfo_With_NewItem.Rows(iRow)("P_Qty"), 0, 0, 0, 0, True, 0, 0, 0, 0, 0, 0, 0, CustomerName, False, OrderNoOfOneHold, 3, WaterID, TabelSetNo)
                End If
            Next
        End If
        ' Deleted items are written with code 2, and only on an exact name match. A deleted item
        ' with no matching kitchen row adds nothing here.
        If dtInfo_With_DeletedItem.Rows.Count > 0 Then
            ' This order number is fetched fresh, after any code-3 writes from the block above
            ' have already been made for this hold.
            Dim OrderNoOfOneHold As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For iRow As Integer = 0 To dtInfo_With_DeletedItem.Rows.Count - 1
                ' Every kitchen row is compared with the deleted item. A name that appears on two
                ' kitchen lines writes two code-2 rows for one deleted item, each with its own
                ' kitchen index as position.
                For iKitchenItem As Integer = 0 To dtInformation.Rows.Count - 1
                    If dtInformation.Rows(iKitchenItem)("ItemName") = dtInfo_With_DeletedItem.Rows(iRow)("Product_Desc") Then
                        InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(iKitchenItem)("SalePrice"), HoldNumber, dtInformation.Rows(iKitchenItem)("Barcode"), dtInformation.Rows(iKitchenItem)("ItemName"), dtInformation.Rows(iKitchenItem)("G_ID"), dtInformation.Rows(iKitchenItem)("Unit_No"), dtInformation.Rows(iKitchenItem)("Quantity"), dtInformation.Rows(iKitchenItem)("Services"), dtInformation.Rows(iKitchenItem)("P_Cost"), dtInformation.Rows(iKitchenItem)("Discount"), dtInformation.Rows(iKitchenItem)("Tax"), True, dtInformation.Rows(iKitchenItem)("Price_Type"), dtInformation.Rows(iKitchenItem)("P_ID"), dtInformation.Rows(iKitchenItem)("NumberOfPrint"), dtInformation.Rows(iKitchenItem)("OldHoldNumber"), dtInformation.Rows(iKitchenItem)("QtyInHold"), iKitchenItem, dtInformation.Rows(iKitchenItem)("isFamilyCombo"), CustomerName, False, OrderNoOfOneHold, 2, WaterID, TabelSetNo)
                    End If
                Next
            Next
        End If
        ' rd is created before the Try, so the Finally always has a document to close. This holds
        ' even when PrintHold is not 1 and no template is ever loaded into it.
        Dim rd As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' One ReportDocument is reused for every single-printer ticket below, and each Load
        ' replaces the report it held. It is closed when the method ends.
        Try
        ' An exception from here on still runs the Finally and then leaves the method. A failing
        ' ticket therefore stops the tickets after it, while the temp rows written above stay as
        ' written.
        If PrintHold = 1 Then
            'Print Information
            If dtInfo.Rows.Count > 0 Then
                ' A value of 1 sends all tickets to the one hold printer. Any other value splits
                ' the items by the printer each item is assigned to and prints one ticket per
                ' printer.
                If 1 = PrintTypeOfKitchenPrinterName Then
                    ' The plain Kurdish or Arabic template is used only for WithOutTimeCounter.
                    ' The other mode always uses the customer-name template, whatever the
                    ' language.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            ' The template paths are relative. The same three file names are used
                            ' by every ticket in this method, and only the captions differ between
                            ' new, delete and add tickets.
                            rd.Load("Rpt\MaintenanceCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)  '(Kurdinish)
                        Else
                            rd.Load("Rpt\MaintenanceCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)  '(Arabic)
                        End If
                    Else
                        rd.Load("Rpt\MaintenanceCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                    End If
                    ' A failed VerifyDatabase does not stop the print. The catch binds the same
                    ' table, so only the SetDataSource call itself can still throw out of here.
                    Try
                        rd.VerifyDatabase()
                        rd.SetDataSource(dtInfo)
                    Catch ex As Exception
                        rd.SetDataSource(dtInfo)
                    End Try
                    ' The four company values always come from the first company row. Each ticket
                    ' sets them again because each Load gives a freshly loaded template with no
                    ' parameter values from the previous ticket.
                    rd.SetParameterValue("Phone", ds.Tables(0).Rows(0)("Comp_Phone"))
                    rd.SetParameterValue("Comp_ShortName", ds.Tables(0).Rows(0)("Comp_ShortName"))
                    rd.SetParameterValue("Report_Header", ds.Tables(0).Rows(0)("Report_Header"))
                    rd.SetParameterValue("Report_Footer", ds.Tables(0).Rows(0)("Report_Footer"))
                    ' An empty name prints "Cash". Otherwise Rows(0) of the customer lookup is
                    ' read unchecked, so the name must match at least one customer row.
                    If CustomerName = "" Then
                        rd.SetParameterValue("CusTPhone", "Cash")
                    Else
                        rd.SetParameterValue("CusTPhone", dsCustomer.Tables(0).Rows(0)("Cust_Phone"))
                    End If
                    ' The language setting picks only the caption text here. The template was
                    ' chosen above, so in the customer-name mode either language's captions land
                    ' on the same template.
                    If PrintHoldLanguage = 1 Then '(Kurdinish)
                        ' Cancel gets a single space rather than being left unset, so the
                        ' parameter has a value before PrintToPrinter runs.
                        rd.SetParameterValue("StatusOfHold", " New Order ")
                        rd.SetParameterValue("Cancel", " ")
                    Else '(Arabic)
                        rd.SetParameterValue("StatusOfHold", " جديد ")
                        rd.SetParameterValue("Cancel", " ")
                    End If

                    ' If the configured name is rejected, WMI is searched with a LIKE '%name%'
                    ' match. Backslashes and single quotes are escaped for WQL, so "\\srv\Kitchen"
                    ' is sent as "\\\\srv\\Kitchen". Every match overwrites the printer name, so
                    ' the last match wins. No match, or any error, leaves the report's own printer
                    ' in place.
                    Try
                        rd.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim sqlSelect2 = "Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'"
                            Dim searcher2 As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher(sqlSelect2)
                            Dim coll2 As System.Management.ManagementObjectCollection = searcher2.Get()
                            For Each printer As System.Management.ManagementObject In coll2
                                rd.PrintOptions.PrinterName = printer("name")
                            Next
                        Catch ex2 As Exception

                        End Try
                    End Try
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        ' In this mode the printed HoldNumber is the name from GetHoldName, while
                        ' the other mode below prints the raw number. The per-printer and change
                        ' tickets call GetHoldName in both modes, on _R_TableNumber in the other
                        ' mode.
                        Dim HoldName As String = Hold_Table_DataAcces.GetHoldName(HoldNumber)
                        rd.SetParameterValue("HoldNumber", HoldName)
                        rd.SetParameterValue("CustomerName", CustomerName)
                        rd.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        rd.SetParameterValue("HoldNumber", HoldNumber)
                        ' _R_ShortNameOfTheNumbering and _R_CustomerName are not parameters of
                        ' this method, so whatever they hold when it runs is printed. The
                        ' CustomerName argument is ignored on this ticket in this mode.
                        rd.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        rd.SetParameterValue("CustomerName", _R_CustomerName)
                        rd.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If
                    ' One copy, collated, every page.
                    rd.PrintToPrinter(1, True, 0, 0)

                    ' Barcode printing follows only the single-printer new-order ticket, not the
                    ' per-printer tickets or the change tickets.
                    MaintenanceBarcode(dtInformation, HoldNumber, CustomerName, OrderNo, LetterInTheHoldBuissnes, WaterID, TabelSetNo, CompID, BranchID)

                Else
                    ' Each installed printer listed in PrinterNameTex is asked for its items on
                    ' this hold. A printer with no items gets no ticket. This query runs after the
                    ' temp rows above have been written.
                    Dim dtPrinter As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtItemOfPrinter As New DataTable
                    For iPrinter As Integer = 0 To dtPrinter.Rows.Count - 1
                        Dim dtInfoByPrinterName As New DataTable
                        ' The ticket is built from this query's rows, keyed by printer name and
                        ' hold number. dtInfo is not printed on the per-printer path.
                        dtInfoByPrinterName = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderByPrinterName(dtPrinter.Rows(iPrinter)("PrinterNameTex"), HoldNumber)
                        If dtInfoByPrinterName.Rows.Count > 0 Then
                            Dim ItemNo As Integer = 0
                            ' A fresh document per printer keeps one printer's data, parameters
                            ' and printer name from carrying over to the next ticket in the loop.
                            Dim CGrid1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                            ' This path picks the template from nR_ID = -1, not from
                            ' TypeOfSystemIsRestaurant as the single-printer path does.
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    CGrid1.Load("Rpt\MaintenanceCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)  '(Kurdinish)
                                Else
                                    CGrid1.Load("Rpt\MaintenanceCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)  '(Arabic)
                                End If
                            Else
                                CGrid1.Load("Rpt\MaintenanceCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                            End If
                            Try
                                CGrid1.VerifyDatabase()
                                CGrid1.SetDataSource(dtInfoByPrinterName)
                            Catch ex As Exception
                                CGrid1.SetDataSource(dtInfoByPrinterName)
                            End Try

                            ' Unlike the single-printer ticket, this path never sets CusTPhone, so
                            ' the customer lookup and its Rows(0) are not touched here.
                            CGrid1.SetParameterValue("Phone", ds.Tables(0).Rows(0)("Comp_Phone"))
                            CGrid1.SetParameterValue("Comp_ShortName", ds.Tables(0).Rows(0)("Comp_ShortName"))
                            CGrid1.SetParameterValue("Report_Header", ds.Tables(0).Rows(0)("Report_Header"))
                            CGrid1.SetParameterValue("Report_Footer", ds.Tables(0).Rows(0)("Report_Footer"))

                            If PrintHoldLanguage = 1 Then '(Kurdinish)
                                CGrid1.SetParameterValue("StatusOfHold", " New Order ")
                                CGrid1.SetParameterValue("Cancel", " ")
                            Else '(Arabic)
                                CGrid1.SetParameterValue("StatusOfHold", " جديد ")
                                CGrid1.SetParameterValue("Cancel", " ")
                            End If
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                ' GetHoldName runs once per printed ticket, so three printers with
                                ' items mean three lookups for the same hold.
                                CGrid1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                CGrid1.SetParameterValue("CustomerName", CustomerName)
                                CGrid1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                ' The other mode takes the hold name from _R_TableNumber instead
                                ' of HoldNumber.
                                CGrid1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                CGrid1.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                CGrid1.SetParameterValue("CustomerName", _R_CustomerName)
                                CGrid1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            ' The printer is taken from this row's PrinterNameTex, not from
                            ' PrintHoldPrinterName. Each ticket goes to the printer its items were
                            ' fetched for.
                            Try
                                CGrid1.PrintOptions.PrinterName = dtPrinter.Rows(iPrinter)("PrinterNameTex")
                            Catch ex As Exception
                                ' Found turns True on the first WMI match and stays True. A search
                                ' that throws before any match leaves it False, so the fallback
                                ' search below runs in that case too.
                                Dim Found As Boolean = False
                                Try
                                    Dim PrinterName As String = dtPrinter.Rows(iPrinter)("PrinterNameTex")
                                    Dim sqlSelect2 = "Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterName, "\", "\\"), "'", "\'") & "%'"
                                    Dim searcher2 As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher(sqlSelect2)
                                    Dim coll2 As System.Management.ManagementObjectCollection = searcher2.Get()
                                    For Each printer As System.Management.ManagementObject In coll2
                                        CGrid1.PrintOptions.PrinterName = printer("name")
                                        Found = True
                                    Next
                                Catch ex2 As Exception

                                End Try
                                If Not Found Then
                                    Try
                                        ' This second search runs only when the first one found no
                                        ' printer; a match on PrintInvoicePrinterNameWithOutTDS is used.
                                        Dim sqlSelect2 = "Select * from Win32_Printer where name like '%" & Replace(Replace(PrintInvoicePrinterNameWithOutTDS, "\", "\\"), "'", "\'") & "%'"
                                        Dim searcher2 As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher(sqlSelect2)
                                        Dim coll2 As System.Management.ManagementObjectCollection = searcher2.Get()
                                        For Each printer As System.Management.ManagementObject In coll2
                                            CGrid1.PrintOptions.PrinterName = printer("name")
                                        Next
                                    Catch ex2 As Exception

                                    End Try
                                End If
                            End Try
                            ' Each per-printer report is closed and disposed right after printing,
                            ' so no report stays open while the loop moves to the next printer.
                            CGrid1.PrintToPrinter(1, True, 0, 0)
                            CGrid1.Close()
                            CGrid1.Dispose()
                            GC.Collect()
                            dtInfoByPrinterName.Dispose()

                        End If
                    Next
                    ' The printer table is disposed only after every printer has been handled. An
                    ' exception inside the loop skips this line.
                    dtPrinter.Dispose()

                End If

            End If
            ' The ticket for dtInfo_With_NewItem prints with the delete captions and the CANCEL
            ' line.
            If dtInfo_With_NewItem.Rows.Count > 0 Then
                ' PrintTypeOfKitchenPrinterName is read again for each ticket group. All three
                ' groups take the same single-or-per-printer branch only while the setting stays
                ' the same during the call.
                If 1 = PrintTypeOfKitchenPrinterName Then
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            rd.Load("Rpt\MaintenanceCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)  '(Kurdinish)
                        Else
                            rd.Load("Rpt\MaintenanceCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)  '(Arabic)
                        End If
                    Else
                        rd.Load("Rpt\MaintenanceCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                    End If
                    ' The company values are set here and again after the printer is chosen. Both
                    ' sets read the same first company row, so the printed values are the same
                    ' either way.
                    rd.SetParameterValue("Phone", ds.Tables(0).Rows(0)("Comp_Phone"))
                    rd.SetParameterValue("Comp_ShortName", ds.Tables(0).Rows(0)("Comp_ShortName"))
                    rd.SetParameterValue("Report_Header", ds.Tables(0).Rows(0)("Report_Header"))
                    rd.SetParameterValue("Report_Footer", ds.Tables(0).Rows(0)("Report_Footer"))
                    ' Unlike the new-order ticket, the data source is bound without VerifyDatabase
                    ' and outside any Try, so a binding error propagates out of the method.
                    rd.SetDataSource(dtInfo_With_NewItem)
                    ' HoldNumber is set here from GetHoldName(HoldNumber) and set again below by
                    ' mode. The later value is the one printed, which in the other mode is the
                    ' name for _R_TableNumber.
                    rd.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If PrintHoldLanguage = 1 Then '(Kurdinish) 
                        rd.SetParameterValue("StatusOfHold", " *****__Delete Order__***** ")
                        rd.SetParameterValue("Cancel", "  CANCEL  ")
                    Else '(Arabic)
                        rd.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                        rd.SetParameterValue("Cancel", "  الغاء الطلب  ")
                    End If
                    Try
                        rd.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim sqlSelect2 = "Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'"
                            Dim searcher2 As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher(sqlSelect2)
                            Dim coll2 As System.Management.ManagementObjectCollection = searcher2.Get()
                            For Each printer As System.Management.ManagementObject In coll2
                                rd.PrintOptions.PrinterName = printer("name")
                            Next
                        Catch ex2 As Exception

                        End Try
                    End Try
                    ' The customer rule is the same as on the new-order ticket: a non-empty name
                    ' needs at least one customer row, or Rows(0) throws before this ticket
                    ' prints.
                    If CustomerName = "" Then
                        rd.SetParameterValue("CusTPhone", "Cash")
                    Else
                        rd.SetParameterValue("CusTPhone", dsCustomer.Tables(0).Rows(0)("Cust_Phone"))
                    End If

                    rd.SetParameterValue("Phone", ds.Tables(0).Rows(0)("Comp_Phone"))
                    rd.SetParameterValue("Comp_ShortName", ds.Tables(0).Rows(0)("Comp_ShortName"))
                    rd.SetParameterValue("Report_Header", ds.Tables(0).Rows(0)("Report_Header"))
                    rd.SetParameterValue("Report_Footer", ds.Tables(0).Rows(0)("Report_Footer"))
                    ' This block overwrites the HoldNumber set above. In WithOutTimeCounter mode
                    ' the value is unchanged, and otherwise it becomes the name for
                    ' _R_TableNumber.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        rd.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        rd.SetParameterValue("CustomerName", CustomerName)
                        rd.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        rd.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        rd.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        rd.SetParameterValue("CustomerName", _R_CustomerName)
                        rd.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If
                    ' One collated copy of every page goes to whatever printer the block above
                    ' left in PrintOptions.
                    rd.PrintToPrinter(1, True, 0, 0)
                Else
                    ' The installed-printer list is fetched again here, separately from the
                    ' new-order ticket's list, and is disposed at the end of this group.
                    Dim dtPrinter As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtItemOfPrinter As New DataTable
                    For iPrinter As Integer = 0 To dtPrinter.Rows.Count - 1
                        Dim dtInfoByPrinterName As New DataTable
                        ' The per-printer query for this ticket is given dtInfo_With_NewItem, so
                        ' only those items reach each printer's ticket.
                        dtInfoByPrinterName = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderDeleteByPrinterName(dtPrinter.Rows(iPrinter)("PrinterNameTex"), HoldNumber, dtInfo_With_NewItem)
                        If dtInfoByPrinterName.Rows.Count > 0 Then
                            Dim ItemNo As Integer = 0
                            Dim CGrid1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                            ' Template choice follows nR_ID = -1, as on the per-printer new-order
                            ' tickets, not TypeOfSystemIsRestaurant.
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    CGrid1.Load("Rpt\MaintenanceCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)  '(Kurdinish)
                                Else
                                    CGrid1.Load("Rpt\MaintenanceCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)  '(Arabic)
                                End If
                            Else
                                CGrid1.Load("Rpt\MaintenanceCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                            End If
                            Try
                                CGrid1.VerifyDatabase()
                                CGrid1.SetDataSource(dtInfoByPrinterName)
                            Catch ex As Exception
                                CGrid1.SetDataSource(dtInfoByPrinterName)
                            End Try

                            CGrid1.SetParameterValue("Phone", ds.Tables(0).Rows(0)("Comp_Phone"))
                            CGrid1.SetParameterValue("Comp_ShortName", ds.Tables(0).Rows(0)("Comp_ShortName"))
                            CGrid1.SetParameterValue("Report_Header", ds.Tables(0).Rows(0)("Report_Header"))
                            CGrid1.SetParameterValue("Report_Footer", ds.Tables(0).Rows(0)("Report_Footer"))

                            If PrintHoldLanguage = 1 Then '(Kurdinish)
                                CGrid1.SetParameterValue("StatusOfHold", " *****__Delete Order__***** ")
                                CGrid1.SetParameterValue("Cancel", "  CANCEL  ")
                            Else '(Arabic)
                                CGrid1.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                CGrid1.SetParameterValue("Cancel", "  الغاء الطلب  ")
                            End If
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                CGrid1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                CGrid1.SetParameterValue("CustomerName", CustomerName)
                                CGrid1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                CGrid1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                CGrid1.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                CGrid1.SetParameterValue("CustomerName", _R_CustomerName)
                                CGrid1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If

                            ' Unlike the per-printer new-order path, this fallback has no second
                            ' search on PrintInvoicePrinterNameWithOutTDS. A name with no WMI
                            ' match leaves the template's own printer in place.
                            Try
                                CGrid1.PrintOptions.PrinterName = dtPrinter.Rows(iPrinter)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim PrinterName As String = dtPrinter.Rows(iPrinter)("PrinterNameTex")
                                    Dim sqlSelect2 = "Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterName, "\", "\\"), "'", "\'") & "%'"
                                    Dim searcher2 As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher(sqlSelect2)
                                    Dim coll2 As System.Management.ManagementObjectCollection = searcher2.Get()
                                    For Each printer As System.Management.ManagementObject In coll2
                                        CGrid1.PrintOptions.PrinterName = printer("name")
                                    Next
                                Catch ex2 As Exception

                                End Try
                            End Try

                            CGrid1.PrintToPrinter(1, True, 0, 0)
                            CGrid1.Close()
                            CGrid1.Dispose()
                            GC.Collect()
                            dtInfoByPrinterName.Dispose()

                        End If
                    Next
                    ' Disposed only after the loop completes. An exception from a ticket inside
                    ' the loop skips this line.
                    dtPrinter.Dispose()
                End If
            End If
            'Print With New Item
            If dtInfo_With_DeletedItem.Rows.Count > 0 Then
                ' This group prints dtInfo_With_DeletedItem under the add captions. It uses the
                ' same single-or-per-printer split and the same template rules as the two groups
                ' above.
                If 1 = PrintTypeOfKitchenPrinterName Then
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            rd.Load("Rpt\MaintenanceCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)  '(Kurdinish)
                        Else
                            rd.Load("Rpt\MaintenanceCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)  '(Arabic)
                        End If
                    Else
                        rd.Load("Rpt\MaintenanceCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                    End If
                    rd.SetParameterValue("Phone", ds.Tables(0).Rows(0)("Comp_Phone"))
                    rd.SetParameterValue("Comp_ShortName", ds.Tables(0).Rows(0)("Comp_ShortName"))
                    rd.SetParameterValue("Report_Header", ds.Tables(0).Rows(0)("Report_Header"))
                    rd.SetParameterValue("Report_Footer", ds.Tables(0).Rows(0)("Report_Footer"))
                    ' As with the delete ticket, no VerifyDatabase and no catch, so a binding
                    ' error ends the method here.
                    rd.SetDataSource(dtInfo_With_DeletedItem)
                    ' Overwritten by the mode-dependent HoldNumber below, so in the other mode the
                    ' printed value is the name for _R_TableNumber.
                    rd.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If PrintHoldLanguage = 1 Then '(Kurdinish)
                        rd.SetParameterValue("StatusOfHold", "&&& Add new item &&&")
                        rd.SetParameterValue("Cancel", " ")
                    Else '(Arabic)
                        rd.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                        rd.SetParameterValue("Cancel", " ")
                    End If

                    Try
                        rd.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim sqlSelect2 = "Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'"
                            Dim searcher2 As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher(sqlSelect2)
                            Dim coll2 As System.Management.ManagementObjectCollection = searcher2.Get()
                            For Each printer As System.Management.ManagementObject In coll2
                                rd.PrintOptions.PrinterName = printer("name")
                            Next
                        Catch ex2 As Exception

                        End Try
                    End Try

                    ' The company values are set a second time with the same first-row values,
                    ' after the printer has been chosen.
                    rd.SetParameterValue("Phone", ds.Tables(0).Rows(0)("Comp_Phone"))
                    rd.SetParameterValue("Comp_ShortName", ds.Tables(0).Rows(0)("Comp_ShortName"))
                    rd.SetParameterValue("Report_Header", ds.Tables(0).Rows(0)("Report_Header"))
                    rd.SetParameterValue("Report_Footer", ds.Tables(0).Rows(0)("Report_Footer"))
                    ' This ticket sets CustPhone to an empty string and never sets CusTPhone. The
                    ' customer lookup is not read here, so an empty customer result does not stop
                    ' this ticket.
                    rd.SetParameterValue("CustPhone", "")
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        rd.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        rd.SetParameterValue("CustomerName", CustomerName)
                        rd.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        rd.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        rd.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        rd.SetParameterValue("CustomerName", _R_CustomerName)
                        rd.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If

                    rd.PrintToPrinter(1, True, 0, 0)
                Else
                    ' A third, separate fetch of the installed-printer list, disposed at the end
                    ' of this group.
                    Dim dtPrinter As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtItemOfPrinter As New DataTable
                    For iPrinter As Integer = 0 To dtPrinter.Rows.Count - 1
                        Dim dtInfoByPrinterName As New DataTable
                        ' The per-printer query for the add ticket is given
                        ' dtInfo_With_DeletedItem.
                        dtInfoByPrinterName = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderAddByPrinterName(dtPrinter.Rows(iPrinter)("PrinterNameTex"), HoldNumber, dtInfo_With_DeletedItem)
                        ' Only printers for which the add query returns rows get a ticket. The
                        ' others are skipped with no document created.
                        If dtInfoByPrinterName.Rows.Count > 0 Then
                            Dim ItemNo As Integer = 0
                            Dim CGrid1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    CGrid1.Load("Rpt\MaintenanceCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)  '(Kurdinish)
                                Else
                                    CGrid1.Load("Rpt\MaintenanceCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)  '(Arabic)
                                End If
                            Else
                                CGrid1.Load("Rpt\MaintenanceCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                            End If
                            Try
                                CGrid1.VerifyDatabase()
                                CGrid1.SetDataSource(dtInfoByPrinterName)
                            Catch ex As Exception
                                CGrid1.SetDataSource(dtInfoByPrinterName)
                            End Try

                            CGrid1.SetParameterValue("Phone", ds.Tables(0).Rows(0)("Comp_Phone"))
                            CGrid1.SetParameterValue("Comp_ShortName", ds.Tables(0).Rows(0)("Comp_ShortName"))
                            CGrid1.SetParameterValue("Report_Header", ds.Tables(0).Rows(0)("Report_Header"))
                            CGrid1.SetParameterValue("Report_Footer", ds.Tables(0).Rows(0)("Report_Footer"))

                            If PrintHoldLanguage = 1 Then '(Kurdinish)
                                CGrid1.SetParameterValue("StatusOfHold", "&&& Add new item &&&")
                                CGrid1.SetParameterValue("Cancel", " ")
                            Else '(Arabic)
                                CGrid1.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                CGrid1.SetParameterValue("Cancel", " ")
                            End If


                            ' The printer is first set to PrintHoldPrinterName and then replaced
                            ' by the row's printer below. If that later assignment and its WMI
                            ' search both fail, the hold printer chosen here stays.
                            Try
                                CGrid1.PrintOptions.PrinterName = PrintHoldPrinterName
                            Catch ex As Exception
                                Try
                                    Dim sqlSelect2 = "Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'"
                                    Dim searcher2 As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher(sqlSelect2)
                                    Dim coll2 As System.Management.ManagementObjectCollection = searcher2.Get()
                                    For Each printer As System.Management.ManagementObject In coll2
                                        CGrid1.PrintOptions.PrinterName = printer("name")
                                    Next
                                Catch ex2 As Exception

                                End Try
                            End Try

                            CGrid1.SetParameterValue("Phone", ds.Tables(0).Rows(0)("Comp_Phone"))
                            CGrid1.SetParameterValue("Comp_ShortName", ds.Tables(0).Rows(0)("Comp_ShortName"))
                            CGrid1.SetParameterValue("Report_Header", ds.Tables(0).Rows(0)("Report_Header"))
                            CGrid1.SetParameterValue("Report_Footer", ds.Tables(0).Rows(0)("Report_Footer"))
                            ' As on the single-printer add ticket, CustPhone is set empty and no
                            ' customer lookup is read.
                            CGrid1.SetParameterValue("CustPhone", "")
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                CGrid1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                CGrid1.SetParameterValue("CustomerName", CustomerName)
                                CGrid1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                CGrid1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                CGrid1.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                CGrid1.SetParameterValue("CustomerName", _R_CustomerName)
                                CGrid1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If


                            ' This second assignment wins whenever it succeeds, so the row's
                            ' printer normally replaces the hold printer set above.
                            Try
                                CGrid1.PrintOptions.PrinterName = dtPrinter.Rows(iPrinter)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim PrinterName As String = dtPrinter.Rows(iPrinter)("PrinterNameTex")
                                    Dim sqlSelect2 = "Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterName, "\", "\\"), "'", "\'") & "%'"
                                    Dim searcher2 As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher(sqlSelect2)
                                    Dim coll2 As System.Management.ManagementObjectCollection = searcher2.Get()
                                    For Each printer As System.Management.ManagementObject In coll2
                                        CGrid1.PrintOptions.PrinterName = printer("name")
                                    Next
                                Catch ex2 As Exception

                                End Try
                            End Try


                            ' One collated copy of every page. Close and Dispose follow at once,
                            ' before the loop moves to the next printer.
                            CGrid1.PrintToPrinter(1, True, 0, 0)
                            CGrid1.Close()
                            CGrid1.Dispose()
                            GC.Collect()
                            dtInfoByPrinterName.Dispose()

                        End If
                    Next
                    ' Disposed only after every printer in the list has been handled.
                    dtPrinter.Dispose()
                End If
            End If
            ' The three tables are released only inside the PrintHold = 1 branch. When PrintHold
            ' is not 1, the method returns without disposing them. rd is closed in every case.
            GC.Collect()
            dtInfo.Dispose()
            dtInfo_With_NewItem.Dispose()
            dtInfo_With_DeletedItem.Dispose()
        End If
        Finally
            ' There is no Catch at this level, so any exception from the tickets leaves the method
            ' after rd is closed and disposed here.
            rd.Close()
            rd.Dispose()
        End Try

    End Sub

End Class
