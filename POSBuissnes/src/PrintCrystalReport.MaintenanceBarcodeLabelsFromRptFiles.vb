' Records changes to a held order and prints kitchen label tickets for it with Crystal Reports.
' The one shared method first asks GetTable for three tables: the lines printed as the new-order
' ticket, the deleted lines and the added lines. It then writes rows to the hold's temp order
' table through InvoiceDataAcces, either rebuilding every line or logging only the deletions and
' additions. When PrintHold is 1 it prints up to three tickets in a fixed order (new order,
' deletion, addition), each to one configured printer or split across installed printers by the
' items routed to each. Several class-level settings steer it, among them PrintHold,
' PrintHoldLanguage, TypeOfSystemIsRestaurant, PrintTypeOfKitchenPrinterName, nR_ID and the _R_
' fields.
Imports POSDataAccess
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Management
Imports QRCoder

Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' dtInformation must carry every column read below, including SalePrice, Barcode, ItemName,
    ''' G_ID, Unit_No, Quantity, Services, P_Cost, Discount, Tax, Price_Type, P_ID, NumberOfPrint,
    ''' OldHoldNumber, QtyInHold and isFamilyCombo, or the row lookups throw. CompID and BranchID
    ''' only narrow the customer lookup.
    ''' </summary>
    Public Shared Sub MaintenanceBarcode1111(ByVal dtInformation As DataTable, ByVal HoldNumber As Integer, ByVal CustomerName As String,
                                             ByVal OrderNo As Integer, ByVal LetterInTheHoldBuissnes As String, ByVal WaterID As Integer, ByVal TabelSetNo As Integer,
    ByVal CompID As Integer, ByVal BranchID As Integer)
        ' Stays Nothing until GetTable assigns it. It is the source of the new-order ticket and is
        ' disposed at the end.
        Dim dtInformationForPrintBarcodeNotDelete As DataTable
        ' Every report reads Tables(0).Rows(0) of this set for Comp_ShortName and Comp_Phone, so
        ' the company query must return at least one row before any ticket can print.
        Dim dsForPrintInvoice As DataSet = Company.GetAll_CompanyInformations() ' Get All Compnay Information
        ' Only the first row's Cust_Phone is used. In the single-printer new-order ticket an empty
        ' CustomerName skips this lookup, but every other ticket reads Rows(0) unconditionally, so
        ' those paths need the name to match a customer.
        Dim dscustomers As DataSet = Customer.GetCustomerTreeInformations_ByName(CustomerName, CompID, BranchID)
        ' A Static local's initializer runs only on the first call, so this keeps the table from
        ' the first call for the life of the process and ignores later arguments.
        Static Sdtinventory As DataTable = dtInformation
        Dim MaintenanceDelete As DataTable
        Dim MaintenanceAdd As DataTable
        Dim HasChanges As Boolean

        ' All three output tables are read right after this call, so GetTable has to assign them.
        ' If any comes back Nothing, the Rows.Count checks below throw.
        GetTable(dtInformationForPrintBarcodeNotDelete, MaintenanceDelete, MaintenanceAdd, dtInformation, HoldNumber, HasChanges)
        ' With an empty dtInformation nothing is rewritten. The deletion and addition logging
        ' still runs if GetTable produced rows.
        If dtInformation.Rows.Count > 0 Then
            ' When GetTable found neither deletions nor additions, the whole hold is rewritten
            ' from dtInformation. Otherwise only the changes are logged below, and the existing
            ' temp rows are left alone.
            If MaintenanceDelete.Rows.Count = 0 And MaintenanceAdd.Rows.Count = 0 Then
                ' The hold's temp rows are deleted before the loop adds every line again.
                POSDataAccess.InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)
                For i As Integer = 0 To dtInformation.Rows.Count - 1
                    ' Each line goes in row order, passing its row index i and the literal order
                    ' value 1. Values are passed as raw DataRow objects, so a DBNull reaches the
                    ' data layer unchanged.
                    POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTableFirstTime(dtInformation.Rows(i)("SalePrice"), HoldNumber, dtInformation.Rows(i)("Barcode"), dtInformation.Rows(i)("ItemName"),
                                                                                     dtInformation.Rows(i)("G_ID"), dtInformation.Rows(i)("Unit_No"),
                                                                                     dtInformation.Rows(i)("Quantity"), dtInformation.Rows(i)("Services"), dtInformation.Rows(i)("P_Cost"), dtInformation.Rows(i)("Discount"),
                                                                                     dtInformation.Rows(i)("Tax"), True, dtInformation.Rows(i)("Price_Type"), dtInformation.Rows(i)("P_ID"),
                                                                                     dtInformation.Rows(i)("NumberOfPrint"), dtInformation.Rows(i)("OldHoldNumber"),
                                                                                      dtInformation.Rows(i)("QtyInHold"), i, dtInformation.Rows(i)("isFamilyCombo"),
                                                                                     CustomerName, False, 1, WaterID, TabelSetNo)
                Next
            End If
        End If

        ' Deleted lines are logged before added lines. Both blocks run when GetTable returns both
        ' kinds.
        If MaintenanceDelete.Rows.Count > 0 Then
            ' One order number is fetched per block, so every row logged for these deletions
            ' shares it. The add block fetches its own after this block's inserts have run.
            Dim OrderNumber As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For J As Integer = 0 To MaintenanceDelete.Rows.Count - 1
                Dim VarisPrint As Boolean = False
                ' Scans all of dtInformation for each deleted item, so the cost is deletions times
                ' lines. Ten deletions against 30 lines means 300 comparisons.
                For i As Integer = 0 To dtInformation.Rows.Count - 1
                    ' Rows match the deleted item by display name, not by barcode or ID, so every
                    ' line with the same name is logged. Any row with Quantity 0 matches every
                    ' deleted item, but it is logged only with the first one. Or evaluates
                    ' both sides, so a null in either column is still compared.
                    If dtInformation.Rows(i)("ItemName") = MaintenanceDelete.Rows(J)("Product_Desc") Or dtInformation.Rows(i)("Quantity") = 0 Then
                        ' The add block passes 2 where this call passes 3. Apart from the rows
                        ' chosen, that literal is the only difference between the two logging
                        ' calls.
                        If J = 0 Or dtInformation.Rows(i)("Quantity") <> 0 Then
                        POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(i)("SalePrice"), HoldNumber, dtInformation.Rows(i)("Barcode"), dtInformation.Rows(i)("ItemName"),
                                                                                     dtInformation.Rows(i)("G_ID"), dtInformation.Rows(i)("Unit_No"),
                                                                                     dtInformation.Rows(i)("Quantity"), dtInformation.Rows(i)("Services"), dtInformation.Rows(i)("P_Cost"), dtInformation.Rows(i)("Discount"),
                                                                                     dtInformation.Rows(i)("Tax"), True, dtInformation.Rows(i)("Price_Type"), dtInformation.Rows(i)("P_ID"),
                                                                                     dtInformation.Rows(i)("NumberOfPrint"), dtInformation.Rows(i)("OldHoldNumber"),
                                                                                      dtInformation.Rows(i)("QtyInHold"), i, dtInformation.Rows(i)("isFamilyCombo"),
                                                                                     CustomerName, False, OrderNumber, 3, WaterID, TabelSetNo)
                        End If
                        ' This is set even when the J = 0 rule above skips the insert. For
                        ' example, take lines Tea (Quantity 2) and Cake (Quantity 0) with
                        ' deletions Tea and Juice. For J = 0, both Tea and Cake are logged. For J
                        ' = 1, Cake still matches, so nothing is logged, yet VarisPrint becomes
                        ' True and Juice gets no placeholder row.
                        VarisPrint = True
                    End If
                Next
                ' Reached only when no line in dtInformation matched this deleted item, so the
                ' deletion is still recorded from MaintenanceDelete's own columns.
                If VarisPrint = False Then
                    ' The placeholder carries zeros for price, barcode, unit, cost, discount and
                    ' tax. Product_Desc goes in the item-name position, SubCategorieId in the G_ID
                    ' position and P_Qty in the quantity position.
                    POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(0, HoldNumber, 0, MaintenanceDelete.Rows(J)("Product_Desc"), MaintenanceDelete.Rows(J)("SubCategorieId"), 0,
                                                                                        MaintenanceDelete.Rows(J)("P_Qty"), 0, 0, 0, 0, True, 0, 0,
                                                                                        0, 0, 0, 0, 0, CustomerName, False, OrderNumber, 3, WaterID, TabelSetNo)
                End If

            Next
        End If

        ' Unlike the delete block, this has no Quantity = 0 clause and no placeholder. An added
        ' item whose Product_Desc matches no ItemName is not logged.
        If MaintenanceAdd.Rows.Count > 0 Then
            ' Called after any deletion inserts above, so it returns whatever the maximum is once
            ' those rows exist.
            Dim OrderNumber As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For J As Integer = 0 To MaintenanceAdd.Rows.Count - 1
                For i As Integer = 0 To dtInformation.Rows.Count - 1
                    ' Matching is by display name, so two lines sharing a name are both logged for
                    ' one added item. Duplicate names in MaintenanceAdd log the same lines more
                    ' than once.
                    If dtInformation.Rows(i)("ItemName") = MaintenanceAdd.Rows(J)("Product_Desc") Then
                        POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(i)("SalePrice"), HoldNumber, dtInformation.Rows(i)("Barcode"), dtInformation.Rows(i)("ItemName"),
                                                                                     dtInformation.Rows(i)("G_ID"), dtInformation.Rows(i)("Unit_No"),
                                                                                     dtInformation.Rows(i)("Quantity"), dtInformation.Rows(i)("Services"), dtInformation.Rows(i)("P_Cost"), dtInformation.Rows(i)("Discount"),
                                                                                     dtInformation.Rows(i)("Tax"), True, dtInformation.Rows(i)("Price_Type"), dtInformation.Rows(i)("P_ID"),
                                                                                     dtInformation.Rows(i)("NumberOfPrint"), dtInformation.Rows(i)("OldHoldNumber"),
                                                                                      dtInformation.Rows(i)("QtyInHold"), i, dtInformation.Rows(i)("isFamilyCombo"),
                                                                                     CustomerName, False, OrderNumber, 2, WaterID, TabelSetNo)
                    End If
                Next
            Next
        End If

        ' This one document serves all three single-printer tickets. Each ticket reloads a report
        ' file into it, and it is closed only once at the end of the printing branch.
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' With PrintHold other than 1 nothing prints. The Close and Dispose calls at the end also
        ' sit inside this branch, so they are skipped as well.
        If PrintHold = 1 Then
            ' The new-order ticket depends only on this table. The deletion and addition tickets
            ' below are checked separately, so a maintenance with no new lines still prints those.
            If dtInformationForPrintBarcodeNotDelete.Rows.Count > 0 Then
                ' ByThePrinterOfTheSetting prints one ticket to BarcodePrintOption_PrinterA10Name.
                ' Any other value takes the per-printer path below, which prints one ticket per
                ' installed printer that has items.
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    ' The layout is chosen from two settings. With WithOutTimeCounter,
                    ' PrintHoldLanguage 1 gives the English label and any other value gives the
                    ' Arabic label. Any other restaurant type gives the customer-name label
                    ' regardless of language.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            rpt.Load("Rpt\MaintenanceCrystalReportsLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                        Else
                            rpt.Load("Rpt\MaintenanceCrystalReportsArabicLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                        End If
                    Else
                        rpt.Load("Rpt\MaintenanceCrystalReportsWithCustomerNameLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                    End If

                    ' If VerifyDatabase throws, the catch still sets the same data source, so a
                    ' verification failure never stops the print.
                    Try
                        rpt.VerifyDatabase()
                        rpt.SetDataSource(dtInformationForPrintBarcodeNotDelete)
                    Catch ex As Exception
                        rpt.SetDataSource(dtInformationForPrintBarcodeNotDelete)
                    End Try

                    ' An empty customer name sends an empty Phone and "Cash" as Cust_Phone. A
                    ' non-empty name sends the looked-up phone for both parameters.
                    If CustomerName = "" Then
                        rpt.SetParameterValue("Phone", "")
                    Else
                        rpt.SetParameterValue("Phone", dscustomers.Tables(0).Rows(0)("Cust_Phone"))
                    End If
                    rpt.SetParameterValue("Comp_ShortName", dsForPrintInvoice.Tables(0).Rows(0)("Comp_ShortName"))
                    If CustomerName = "" Then
                        rpt.SetParameterValue("Cust_Phone", "Cash")
                    Else
                        rpt.SetParameterValue("Cust_Phone", dscustomers.Tables(0).Rows(0)("Cust_Phone"))
                    End If
                    rpt.SetParameterValue("CustomerName", CustomerName)
                    ' The logo parameter is always sent empty.
                    rpt.SetParameterValue("Comp_logo", "")
                    ' PrintHoldLanguage 1 selects English captions. Any other value selects
                    ' Arabic. Cancel is a single space on a new-order ticket.
                    If PrintHoldLanguage = 1 Then
                        rpt.SetParameterValue("StatusOfHold", " New Order ")
                        rpt.SetParameterValue("Cancel", " ")
                    Else
                        rpt.SetParameterValue("StatusOfHold", " جديد ")
                        rpt.SetParameterValue("Cancel", " ")
                    End If

                    ' The configured name is tried first. Only if the assignment throws does the
                    ' WMI search run.
                    Try
                        rpt.PrintOptions.PrinterName = BarcodePrintOption_PrinterA10Name
                    Catch ex As Exception
                        Try
                            ' The name is a LIKE substring match on Win32_Printer. Each match
                            ' overwrites PrinterName, so the last printer WMI returns wins. With
                            ' no match, or a WMI error that is swallowed, PrinterName keeps its
                            ' previous value.
                            Dim _Scope As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & BarcodePrintOption_PrinterA10Name & "%'")
                            For Each Printers As ManagementObject In _Scope.Get
                                rpt.PrintOptions.PrinterName = Printers("name")
                            Next
                        Catch ex2 As Exception
                        End Try
                    End Try


                    ' These assignments come after the ones above, so the values here win. Outside
                    ' WithOutTimeCounter, CustomerName is replaced by _R_CustomerName, and the
                    ' hold name comes from _R_TableNumber instead of HoldNumber.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        rpt.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        rpt.SetParameterValue("CustomerName", CustomerName)
                        rpt.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        rpt.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        rpt.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        rpt.SetParameterValue("CustomerName", _R_CustomerName)
                        rpt.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If

                    ' PrintToPrinter takes copies, collated, start page and end page, so this
                    ' prints one collated copy of all pages, since 0 to 0 selects every page. A
                    ' ticket that runs to 7 pages of labels prints all 7.
                    rpt.PrintToPrinter(1, True, 0, 0)
                Else
                    'Here Multi Printer No
                    Dim PrintersName As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtItems As New DataTable
                    Dim dtCountnt As DataTable
                    ' Each installed printer is asked for the hold's items routed to it. Printers
                    ' with no items get no ticket, so a hold split over two kitchen printers
                    ' prints two tickets, each with only its own lines.
                    For a As Integer = 0 To PrintersName.Rows.Count - 1
                        dtCountnt = New DataTable
                        ' Assigning this result discards the empty DataTable created on the
                        ' previous line.
                        dtCountnt = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderByPrinterName(PrintersName.Rows(a)("PrinterNameTex"), HoldNumber)
                        If dtCountnt.Rows.Count > 0 Then
                            Dim isLessThanRow As Integer = 0
                            Dim rpt2 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                            ' Here the layout depends on nR_ID = -1 rather than
                            ' TypeOfSystemIsRestaurant, so the two paths can choose different
                            ' report files for the same hold.
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    rpt2.Load("Rpt\MaintenanceCrystalReportsLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                Else
                                    rpt2.Load("Rpt\MaintenanceCrystalReportsArabicLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                End If
                            Else
                                rpt2.Load("Rpt\MaintenanceCrystalReportsWithCustomerNameLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                            End If

                            Try
                                rpt2.VerifyDatabase()
                                rpt2.SetDataSource(dtCountnt)
                            Catch ex As Exception
                                rpt2.SetDataSource(dtCountnt)
                            End Try
                            ' In this path Phone is the company phone, not the customer phone.
                            ' Cust_Phone has no "Cash" fallback, so an empty or unknown customer
                            ' name makes Rows(0) throw.
                            rpt2.SetParameterValue("Phone", dsForPrintInvoice.Tables(0).Rows(0)("Comp_Phone"))
                            rpt2.SetParameterValue("Comp_ShortName", dsForPrintInvoice.Tables(0).Rows(0)("Comp_ShortName"))
                            rpt2.SetParameterValue("Cust_Phone", dscustomers.Tables(0).Rows(0)("Cust_Phone"))
                            rpt2.SetParameterValue("CustomerName", CustomerName)

                            If PrintHoldLanguage = 1 Then
                                rpt2.SetParameterValue("StatusOfHold", " New Order ")
                                rpt2.SetParameterValue("Cancel", " ")
                            Else
                                rpt2.SetParameterValue("StatusOfHold", " جديد ")
                                rpt2.SetParameterValue("Cancel", " ")
                            End If

                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                rpt2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                rpt2.SetParameterValue("CustomerName", CustomerName)
                                rpt2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                rpt2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                rpt2.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                rpt2.SetParameterValue("CustomerName", _R_CustomerName)
                                rpt2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            ' If the exact name throws, two searches follow. The first matches the
                            ' item's printer name as a substring. The second matches
                            ' PrintInvoicePrinterNameWithOutTDS. When both find a printer, the
                            ' first one is kept, so the ticket goes to the item's own printer.
                            Try
                                ' PrinterNameTex is taken from the same row that filtered the
                                ' items, so each ticket goes to the printer its lines were routed
                                ' to.
                                rpt2.PrintOptions.PrinterName = PrintersName.Rows(a)("PrinterNameTex")
                            Catch ex As Exception
                                ' Records whether the first substring search assigned anything, so
                                ' the search on PrintInvoicePrinterNameWithOutTDS below only
                                ' applies when it did not.
                                Dim ItemPrinterFound As Boolean = False
                                Try
                                    Dim PrinterN As String = PrintersName.Rows(a)("PrinterNameTex")
                                    Dim _Scope As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterN & "%'")
                                    For Each Printers As ManagementObject In _Scope.Get
                                        rpt2.PrintOptions.PrinterName = Printers("name")
                                        ItemPrinterFound = True
                                    Next


                                Catch ex2 As Exception
                                End Try

                                Try
                                    ' Runs even when the item printer was found. The flag inside
                                    ' the loop stops it from overriding that choice.
                                    Dim _Scope2 As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintInvoicePrinterNameWithOutTDS & "%'")
                                    For Each Printers As ManagementObject In _Scope2.Get
                                        If Not ItemPrinterFound Then rpt2.PrintOptions.PrinterName = Printers("name")
                                    Next
                                Catch ex2 As Exception
                                End Try

                            End Try
                            ' One collated copy of all pages.
                            rpt2.PrintToPrinter(1, True, 0, 0)
                            ' Each per-printer document is closed and disposed before the next
                            ' printer, so only one is open at a time. GC.Collect forces the
                            ' collection right away.
                            rpt2.Close()
                            rpt2.Dispose()
                            GC.Collect()
                            dtCountnt.Dispose()
                        End If
                    Next
                    ' Disposed after the loop because every iteration reads its rows.
                    PrintersName.Dispose()
                End If
            End If
            ' The deletion ticket prints whenever deletions exist, even if the new-order ticket
            ' above was skipped.
            If MaintenanceDelete.Rows.Count > 0 Then
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                        If PrintHoldLanguage = 1 Then
                            rpt.Load("Rpt\MaintenanceCrystalReportsLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                        Else
                            rpt.Load("Rpt\MaintenanceCrystalReportsArabicLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                        End If
                    Else
                        rpt.Load("Rpt\MaintenanceCrystalReportsWithCustomerNameLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                    End If
                    ' Phone is the company phone here, and Cust_Phone reads the customer row
                    ' without the empty-name fallback used for the new-order ticket.
                    rpt.SetParameterValue("Phone", dsForPrintInvoice.Tables(0).Rows(0)("Comp_Phone"))
                    rpt.SetParameterValue("Comp_ShortName", dsForPrintInvoice.Tables(0).Rows(0)("Comp_ShortName"))
                    rpt.SetParameterValue("Cust_Phone", dscustomers.Tables(0).Rows(0)("Cust_Phone"))
                    rpt.SetParameterValue("CustomerName", CustomerName)
                    ' The deleted rows themselves feed the report, with no VerifyDatabase step.
                    ' Their columns must fit whichever layout was just loaded.
                    rpt.SetDataSource(MaintenanceDelete)

                    ' Overwritten below when the restaurant type is not WithOutTimeCounter.
                    rpt.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))

                    If PrintHoldLanguage = 1 Then
                        ' The deletion banner and a CANCEL caption set this ticket apart from the
                        ' new-order and addition tickets, which leave Cancel as a space.
                        rpt.SetParameterValue("StatusOfHold", " *****__Delete Order__***** ")
                        rpt.SetParameterValue("Cancel", "  CANCEL  ")
                    Else
                        rpt.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                        rpt.SetParameterValue("Cancel", "  الغاء الطلب  ")
                    End If
                    Try
                        rpt.PrintOptions.PrinterName = BarcodePrintOption_PrinterA10Name
                    Catch ex As Exception
                        Try
                            Dim _Scope As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & BarcodePrintOption_PrinterA10Name & "%'")
                            For Each Printers As ManagementObject In _Scope.Get
                                rpt.PrintOptions.PrinterName = Printers("name")
                            Next
                        Catch ex2 As Exception
                        End Try
                    End Try
                    rpt.SetParameterValue("Phone", dsForPrintInvoice.Tables(0).Rows(0)("Comp_Phone"))
                    rpt.SetParameterValue("Comp_ShortName", dsForPrintInvoice.Tables(0).Rows(0)("Comp_ShortName"))
                    rpt.SetParameterValue("Cust_Phone", dscustomers.Tables(0).Rows(0)("Cust_Phone"))
                    rpt.SetParameterValue("CustomerName", CustomerName)
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        rpt.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        rpt.SetParameterValue("CustomerName", CustomerName)
                        rpt.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        rpt.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        rpt.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        rpt.SetParameterValue("CustomerName", _R_CustomerName)
                        rpt.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If

                    ' Prints on whatever printer the try block above settled on, which is the
                    ' configured one or its last WMI substring match.
                    rpt.PrintToPrinter(1, True, 0, 0)
                Else
                    'Here Multi Printer No
                    Dim PrintersName As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtItems As New DataTable
                    Dim dtCountnt As DataTable
                    For a As Integer = 0 To PrintersName.Rows.Count - 1
                        dtCountnt = New DataTable
                        ' Besides the printer and hold, this query is given MaintenanceDelete, so
                        ' each printer's ticket holds only the deleted lines routed to it.
                        dtCountnt = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderDeleteByPrinterName(PrintersName.Rows(a)("PrinterNameTex"), HoldNumber, MaintenanceDelete)
                        If dtCountnt.Rows.Count > 0 Then
                            Dim isLessThanRow As Integer = 0
                            Dim rpt2 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    rpt2.Load("Rpt\MaintenanceCrystalReportsLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                Else
                                    rpt2.Load("Rpt\MaintenanceCrystalReportsArabicLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                End If
                            Else
                                rpt2.Load("Rpt\MaintenanceCrystalReportsWithCustomerNameLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                            End If

                            Try
                                rpt2.VerifyDatabase()
                                rpt2.SetDataSource(dtCountnt)
                            Catch ex As Exception
                                rpt2.SetDataSource(dtCountnt)
                            End Try
                            rpt2.SetParameterValue("Phone", dsForPrintInvoice.Tables(0).Rows(0)("Comp_Phone"))
                            rpt2.SetParameterValue("Comp_ShortName", dsForPrintInvoice.Tables(0).Rows(0)("Comp_ShortName"))
                            rpt2.SetParameterValue("Cust_Phone", dscustomers.Tables(0).Rows(0)("Cust_Phone"))
                            rpt2.SetParameterValue("CustomerName", CustomerName)

                            If PrintHoldLanguage = 1 Then
                                rpt2.SetParameterValue("StatusOfHold", " *****__Delete Order__***** ")
                                rpt2.SetParameterValue("Cancel", "  CANCEL  ")
                            Else
                                rpt2.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                rpt2.SetParameterValue("Cancel", "  الغاء الطلب  ")
                            End If

                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                rpt2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                rpt2.SetParameterValue("CustomerName", CustomerName)
                                rpt2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                rpt2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                rpt2.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                rpt2.SetParameterValue("CustomerName", _R_CustomerName)
                                rpt2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            ' Unlike the new-order path, the fallback here searches only by the
                            ' item printer's name. With no match the report keeps its previous
                            ' printer.
                            Try
                                rpt2.PrintOptions.PrinterName = PrintersName.Rows(a)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim PrinterN As String = PrintersName.Rows(a)("PrinterNameTex")
                                    Dim _Scope As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterN & "%'")
                                    For Each Printers As ManagementObject In _Scope.Get
                                        rpt2.PrintOptions.PrinterName = Printers("name")
                                    Next
                                Catch ex2 As Exception
                                End Try
                            End Try
                            ' Same per-ticket cleanup as the new-order path, so each printer's
                            ' document is released before the next is loaded.
                            rpt2.PrintToPrinter(1, True, 0, 0)
                            rpt2.Close()
                            rpt2.Dispose()
                            GC.Collect()
                            dtCountnt.Dispose()
                        End If
                    Next
                    PrintersName.Dispose()
                End If
            End If
            ' The addition ticket prints last, after any deletion ticket, and reuses the same rpt
            ' document.
            If MaintenanceAdd.Rows.Count > 0 Then
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            rpt.Load("Rpt\MaintenanceCrystalReportsLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                        Else
                            rpt.Load("Rpt\MaintenanceCrystalReportsArabicLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                        End If
                    Else
                        rpt.Load("Rpt\MaintenanceCrystalReportsWithCustomerNameLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                    End If
                    rpt.SetParameterValue("Phone", dsForPrintInvoice.Tables(0).Rows(0)("Comp_Phone"))
                    rpt.SetParameterValue("Comp_ShortName", dsForPrintInvoice.Tables(0).Rows(0)("Comp_ShortName"))
                    rpt.SetParameterValue("Cust_Phone", dscustomers.Tables(0).Rows(0)("Cust_Phone"))
                    rpt.SetParameterValue("CustomerName", CustomerName)
                    ' The added rows feed the report directly. As with deletions, no
                    ' VerifyDatabase step comes first.
                    rpt.SetDataSource(MaintenanceAdd)

                    rpt.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))

                    If PrintHoldLanguage = 1 Then
                        ' The addition banner goes in StatusOfHold, and Cancel stays a single
                        ' space.
                        rpt.SetParameterValue("StatusOfHold", "&&& Add new item &&&")
                        rpt.SetParameterValue("Cancel", " ")
                    Else
                        rpt.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                        rpt.SetParameterValue("Cancel", " ")
                    End If
                    Try
                        rpt.PrintOptions.PrinterName = BarcodePrintOption_PrinterA10Name
                    Catch ex As Exception
                        Try
                            Dim _Scope As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & BarcodePrintOption_PrinterA10Name & "%'")
                            For Each Printers As ManagementObject In _Scope.Get
                                rpt.PrintOptions.PrinterName = Printers("name")
                            Next
                        Catch ex2 As Exception
                        End Try
                    End Try
                    rpt.SetParameterValue("Phone", dsForPrintInvoice.Tables(0).Rows(0)("Comp_Phone"))
                    rpt.SetParameterValue("Comp_ShortName", dsForPrintInvoice.Tables(0).Rows(0)("Comp_ShortName"))
                    rpt.SetParameterValue("Cust_Phone", dscustomers.Tables(0).Rows(0)("Cust_Phone"))
                    rpt.SetParameterValue("CustomerName", CustomerName)
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        rpt.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        rpt.SetParameterValue("CustomerName", CustomerName)
                        rpt.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        rpt.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        rpt.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        rpt.SetParameterValue("CustomerName", _R_CustomerName)
                        rpt.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If


                    rpt.PrintToPrinter(1, True, 0, 0)
                Else
                    'Here Multi Printer No
                    Dim PrintersName As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtItems As New DataTable
                    Dim dtCountnt As DataTable
                    For a As Integer = 0 To PrintersName.Rows.Count - 1
                        dtCountnt = New DataTable
                        ' MaintenanceAdd is passed so the query can keep only added lines routed
                        ' to this printer.
                        dtCountnt = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderAddByPrinterName(PrintersName.Rows(a)("PrinterNameTex"), HoldNumber, MaintenanceAdd)
                        If dtCountnt.Rows.Count > 0 Then
                            Dim isLessThanRow As Integer = 0
                            Dim rpt2 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    rpt2.Load("Rpt\MaintenanceCrystalReportsLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                Else
                                    rpt2.Load("Rpt\MaintenanceCrystalReportsArabicLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                End If
                            Else
                                rpt2.Load("Rpt\MaintenanceCrystalReportsWithCustomerNameLabel.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                            End If

                            Try
                                rpt2.VerifyDatabase()
                                rpt2.SetDataSource(dtCountnt)
                            Catch ex As Exception
                                rpt2.SetDataSource(dtCountnt)
                            End Try
                            rpt2.SetParameterValue("Phone", dsForPrintInvoice.Tables(0).Rows(0)("Comp_Phone"))
                            rpt2.SetParameterValue("Comp_ShortName", dsForPrintInvoice.Tables(0).Rows(0)("Comp_ShortName"))
                            rpt2.SetParameterValue("Cust_Phone", dscustomers.Tables(0).Rows(0)("Cust_Phone"))
                            rpt2.SetParameterValue("CustomerName", CustomerName)

                            If PrintHoldLanguage = 1 Then
                                rpt2.SetParameterValue("StatusOfHold", "&&& Add new item &&&")
                                rpt2.SetParameterValue("Cancel", " ")
                            Else
                                rpt2.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                rpt2.SetParameterValue("Cancel", " ")
                            End If
                            ' The configured barcode printer is set first, but the item printer
                            ' assignment below replaces it. It only remains if that assignment
                            ' throws and the substring search finds nothing.
                            Try
                                rpt2.PrintOptions.PrinterName = BarcodePrintOption_PrinterA10Name
                            Catch ex As Exception
                                Try
                                    Dim _Scope As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & BarcodePrintOption_PrinterA10Name & "%'")
                                    For Each Printers As ManagementObject In _Scope.Get
                                        rpt2.PrintOptions.PrinterName = Printers("name")
                                    Next
                                Catch ex2 As Exception
                                End Try
                            End Try
                            rpt2.SetParameterValue("Phone", dsForPrintInvoice.Tables(0).Rows(0)("Comp_Phone"))
                            rpt2.SetParameterValue("Comp_ShortName", dsForPrintInvoice.Tables(0).Rows(0)("Comp_ShortName"))
                            rpt2.SetParameterValue("Cust_Phone", dscustomers.Tables(0).Rows(0)("Cust_Phone"))
                            rpt2.SetParameterValue("CustomerName", CustomerName)
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                rpt2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                rpt2.SetParameterValue("CustomerName", CustomerName)
                                rpt2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                rpt2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                rpt2.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                rpt2.SetParameterValue("CustomerName", _R_CustomerName)
                                rpt2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            ' On success, this item-printer assignment sets the destination of the
                            ' addition ticket.
                            Try
                                rpt2.PrintOptions.PrinterName = PrintersName.Rows(a)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim PrinterN As String = PrintersName.Rows(a)("PrinterNameTex")
                                    Dim _Scope As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterN & "%'")
                                    For Each Printers As ManagementObject In _Scope.Get
                                        rpt2.PrintOptions.PrinterName = Printers("name")
                                    Next
                                Catch ex2 As Exception
                                End Try
                            End Try
                            rpt2.PrintToPrinter(1, True, 0, 0)
                            rpt2.Close()
                            rpt2.Dispose()
                            GC.Collect()
                            dtCountnt.Dispose()
                        End If
                    Next
                    PrintersName.Dispose()
                End If
            End If
            ' Closes the shared document after all three tickets, whether or not any of them
            ' printed.
            rpt.Close()
            rpt.Dispose()
            GC.Collect()
            ' The three tables from GetTable are disposed only inside the PrintHold = 1 branch.
            ' With any other value they are left for the garbage collector.
            dtInformationForPrintBarcodeNotDelete.Dispose()
            MaintenanceDelete.Dispose()
            MaintenanceAdd.Dispose()
        End If
    End Sub

End Class
