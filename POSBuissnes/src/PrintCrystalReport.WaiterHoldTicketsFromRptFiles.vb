' Records changes to a held order in temporary order tables, then prints order tickets for them
' through Crystal Reports. GetTable hands back three tables: the hold's rows (dt), removed lines
' (dtDeleteItem) and added lines (dtAddItem). Grid rows are then written to the temp tables, with
' deletion rows passing 3 and addition rows passing 2. Printing runs only when the shared
' PrintHold setting is 1. It prints up to three tickets in a fixed order: the new order, then
' deletions, then additions. Shared fields such as Deleteorder, PrintHoldLanguage, nR_ID and the
' _R_ values carry state in and out.
Imports System.Drawing.Printing
Imports System.Management
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports POSDataAccess
Partial Public Class PrintCrystalReport
    ''' <summary>
    ''' dtInformation is the grid of order lines and must have the columns read below: SalePrice,
    ''' Barcode, ItemName, G_ID, Unit_No, Quantity, Services, P_Cost, Discount, Tax, Price_Type,
    ''' P_ID, NumberOfPrint, OldHoldNumber, QtyInHold and isFamilyCombo. HoldNumber keys every
    ''' temp-table write and printer lookup. CustomerName and LetterInTheHoldBuissnes become report
    ''' parameters. WaterID and TabelSetNo are passed through to every temp-table write.
    ''' </summary>
    Public Shared Sub PrintHoldWaterCrystalReport1111(ByVal dtInformation As DataTable,
                                               ByVal HoldNumber As Integer, ByVal CustomerName As String, ByVal OrderNo As Integer,
                                               ByVal LetterInTheHoldBuissnes As String, ByVal WaterID As Integer, ByVal TabelSetNo As Integer)

        ' Deleteorder is reset on each call. It ends True only if there were deleted or added
        ' lines, or if the settings-printer branch printed a new-order ticket.
        Deleteorder = False
        Static dtInfo As DataTable = dtInformation
        Dim dt As DataTable
        Dim dtDeleteItem As DataTable
        Dim dtAddItem As DataTable
        Dim IsChanged As Boolean
        ' Everything below reads Rows of dt, dtDeleteItem and dtAddItem, so this call must leave
        ' all three assigned, even when they are empty.
        GetTable(dt, dtDeleteItem, dtAddItem, dtInformation, HoldNumber, IsChanged)

        If dtInformation.Rows.Count > 0 Then
            ' The hold's temp rows are rebuilt from scratch only when nothing was removed or
            ' added. When there are changes, the existing temp rows are kept and only change rows
            ' are appended below.
            If dtDeleteItem.Rows.Count = 0 AndAlso dtAddItem.Rows.Count = 0 Then
                InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)
                For i As Integer = 0 To dtInformation.Rows.Count - 1
                    ' Each grid row is written with its index i as the position argument and a
                    ' literal 1 where the change passes below pass MaxOrderNo.
                    InvoiceDataAcces.AddNewTempSlaveWaterTableFirstTime(dtInformation.Rows(i)("SalePrice"), HoldNumber, dtInformation.Rows(i)("Barcode"), dtInformation.Rows(i)("ItemName"),
                                                                       dtInformation.Rows(i)("G_ID"), dtInformation.Rows(i)("Unit_No"), dtInformation.Rows(i)("Quantity"),
                    dtInformation.Rows(i)("Services"), dtInformation.Rows(i)("P_Cost"), dtInformation.Rows(i)("Discount"),
                                                                       dtInformation.Rows(i)("Tax"), True, dtInformation.Rows(i)("Price_Type"), dtInformation.Rows(i)("P_ID"),
                                                                        dtInformation.Rows(i)("NumberOfPrint"), dtInformation.Rows(i)("OldHoldNumber"), dtInformation.Rows(i)("QtyInHold"), i, dtInformation.Rows(i)("isFamilyCombo"), CustomerName, False, 1, WaterID, TabelSetNo)
                Next
            End If
        End If

        ' IsAddAndDelete records whether the current deleted line still has any grid line with the
        ' same name. It is reset for every deleted line.
        Dim IsAddAndDelete As Boolean = False
        If dtDeleteItem.Rows.Count > 0 Then
            Deleteorder = True
            ' The order number is fetched once before the loop, so every deletion row written in
            ' this pass shares the same MaxOrderNo.
            Dim MaxOrderNo As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For i As Integer = 0 To dtDeleteItem.Rows.Count - 1
                IsAddAndDelete = False
                For k As Integer = 0 To dtInformation.Rows.Count - 1
                    ' Items are matched by name, so two grid lines with the same name both match.
                    If dtInformation.Rows(k)("ItemName") = dtDeleteItem.Rows(i)("Product_Desc") Then
                        ' When a deleted line's name still exists in the grid, the full grid
                        ' values are written with flag 3, using the grid position k. One row is
                        ' written per matching grid line.
                        InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(k)("SalePrice"), HoldNumber, dtInformation.Rows(k)("Barcode"), dtInformation.Rows(k)("ItemName"),
                                              dtInformation.Rows(k)("G_ID"), dtInformation.Rows(k)("Unit_No"), dtInformation.Rows(k)("Quantity"),
                        dtInformation.Rows(k)("Services"), dtInformation.Rows(k)("P_Cost"), dtInformation.Rows(k)("Discount"),
                                              dtInformation.Rows(k)("Tax"), True, dtInformation.Rows(k)("Price_Type"), dtInformation.Rows(k)("P_ID"),
                                               dtInformation.Rows(k)("NumberOfPrint"), dtInformation.Rows(k)("OldHoldNumber"), dtInformation.Rows(k)("QtyInHold"), k, dtInformation.Rows(k)("isFamilyCombo"), CustomerName, False, MaxOrderNo, 3, WaterID, TabelSetNo)
                        IsAddAndDelete = True
                    End If
                Next
                ' A deleted line with no namesake left in the grid is still recorded with flag 3,
                ' carrying only its name, SubCategorieId and P_Qty and zeros elsewhere. For
                ' example, removing "Soup" entirely writes one zero-priced "Soup" row with its
                ' category and quantity.
                If IsAddAndDelete = False Then
                    'Delete Item Before Print
                    InvoiceDataAcces.AddNewTempSlaveWaterTable(0, HoldNumber, 0, dtDeleteItem.Rows(i)("Product_Desc"), dtDeleteItem.Rows(i)("SubCategorieId"),
                                                   0, dtDeleteItem.Rows(i)("P_Qty"),
                                       0, 0, 0,
                                            0, True, 0, 0, 0,
                                               0, 0, 0, 0, CustomerName, False, MaxOrderNo, 3, WaterID, TabelSetNo)
                End If
            Next
        End If

        ' Additions follow the same pattern with flag 2 and their own MaxOrderNo fetch. An added
        ' line whose name matches no grid line writes nothing.
        If dtAddItem.Rows.Count > 0 Then
            Deleteorder = True
            Dim MaxOrderNo As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For i As Integer = 0 To dtAddItem.Rows.Count - 1
                For k As Integer = 0 To dtInformation.Rows.Count - 1
                    If dtInformation.Rows(k)("ItemName") = dtAddItem.Rows(i)("Product_Desc") Then
                        InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(k)("SalePrice"), HoldNumber, dtInformation.Rows(k)("Barcode"), dtInformation.Rows(k)("ItemName"),
                                               dtInformation.Rows(k)("G_ID"), dtInformation.Rows(k)("Unit_No"), dtInformation.Rows(k)("Quantity"),
                         dtInformation.Rows(k)("Services"), dtInformation.Rows(k)("P_Cost"), dtInformation.Rows(k)("Discount"),
                                               dtInformation.Rows(k)("Tax"), True, dtInformation.Rows(k)("Price_Type"), dtInformation.Rows(k)("P_ID"), dtInformation.Rows(k)("NumberOfPrint"), dtInformation.Rows(k)("OldHoldNumber"), dtInformation.Rows(k)("QtyInHold"), k, dtInformation.Rows(k)("isFamilyCombo"), CustomerName, False, MaxOrderNo, 2, WaterID, TabelSetNo)
                    End If

                Next

            Next
        End If


        ' This one ReportDocument is reused by the new-order, deletion and addition tickets when
        ' printing to the settings printer. Each Load replaces the previous layout before its data
        ' and parameters are set.
        Dim report As New ReportDocument
        If PrintHold = 1 Then
            'Print Hold Orders
            If dt.Rows.Count > 0 Then
                ' In the settings mode, one ticket goes to PrintHoldPrinterName. In the other
                ' mode, tickets are split per installed printer, each showing only the items
                ' routed to it.
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    ' The plain and Arabic layouts are chosen by PrintHoldLanguage. The
                    ' customer-name layout is used for the other system type, and it is the only
                    ' one that also receives ShortNameOfTheNumbering below.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                        If PrintHoldLanguage = 1 Then
                            report.Load("Rpt\HoldCrystalReports.rpt")
                        Else
                            report.Load("Rpt\HoldCrystalReportsArabic.rpt")
                        End If
                    Else
                        report.Load("Rpt\HoldCrystalReportsWithCustomerName.rpt")
                    End If

                    ' The data source is bound whether or not VerifyDatabase throws, so a
                    ' verification failure does not stop the ticket.
                    Try
                        report.VerifyDatabase()
                        report.SetDataSource(dt)
                    Catch ex As Exception
                        report.SetDataSource(dt)
                    End Try
                    ' Language 1 gets English captions and any other value gets Arabic ones.
                    ' Cancel is a blank for new orders; the deletion ticket fills it in.
                    If PrintHoldLanguage = 1 Then
                        report.SetParameterValue("StatusOfHold", " New Order ")
                        report.SetParameterValue("Cancel", " ")
                    Else
                        report.SetParameterValue("StatusOfHold", " جديد ")
                        report.SetParameterValue("Cancel", " ")
                    End If
                    ' If the exact name is rejected, WMI is searched for installed printers whose
                    ' name contains it. Backslashes and quotes are escaped for the WQL string, so
                    ' \\srv\Kitchen becomes \\\\srv\\Kitchen in the query. Any failure is
                    ' swallowed, and the report keeps whatever printer it had.
                    Try
                        report.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim searcher1 As New ManagementObjectSearcher(
                   "Select * from Win32_Printer where name like '%" & PrintHoldPrinterName.Replace("\", "\\").Replace("'", "\'") & "%'")

                            Dim coll As ManagementObjectCollection = searcher1.Get()

                            ' Every match is assigned in turn, so with several matches the last
                            ' one returned wins. A name like "Kitchen" would also match "Kitchen
                            ' 2".
                            For Each printer As ManagementObject In coll
                                report.PrintOptions.PrinterName = printer("name")
                            Next
                        Catch
                        End Try
                    End Try

                    Deleteorder = True
                    ' Without the time counter, the ticket header uses this call's HoldNumber and
                    ' CustomerName. Otherwise it uses the shared _R_TableNumber,
                    ' _R_ShortNameOfTheNumbering and _R_CustomerName.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        report.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        report.SetParameterValue("CustomerName", CustomerName)
                        report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        report.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        report.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        report.SetParameterValue("CustomerName", _R_CustomerName)
                        report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If

                    ' One copy, collated, every page.
                    report.PrintToPrinter(1, True, 0, 0)
                Else
                    ' Each row of dtPrinterNames supplies a printer name in PrinterNameTex. A
                    ' printer gets a ticket only if the data layer returns items of this hold for
                    ' it, so printers with no items are skipped.
                    Dim dtPrinterNames As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtUpdatePrinterNamesItem As New DataTable

                    For i = 0 To dtPrinterNames.Rows.Count - 1
                        Dim dtPrinterNamesItem As New DataTable
                        dtPrinterNamesItem = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderByPrinterName(dtPrinterNames.Rows(i)("PrinterNameTex"), HoldNumber)
                        If dtPrinterNamesItem.Rows.Count > 0 Then


                            Dim CounterForNotPrintItem As Integer = 0
                            Dim reportHold As New ReportDocument

                            ' In this per-printer path the layout follows nR_ID being -1 rather
                            ' than the system type, while the parameters below still follow
                            ' TypeOfSystemIsRestaurant.
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    reportHold.Load("Rpt\HoldCrystalReports.rpt")
                                Else
                                    reportHold.Load("Rpt\HoldCrystalReportsArabic.rpt")
                                End If
                            Else
                                reportHold.Load("Rpt\HoldCrystalReportsWithCustomerName.rpt")
                            End If

                            Try
                                reportHold.VerifyDatabase()
                                reportHold.SetDataSource(dtPrinterNamesItem)
                            Catch ex As Exception
                                reportHold.SetDataSource(dtPrinterNamesItem)
                            End Try
                            If PrintHoldLanguage = 1 Then
                                reportHold.SetParameterValue("StatusOfHold", " New Order ")
                                reportHold.SetParameterValue("Cancel", " ")
                            Else
                                reportHold.SetParameterValue("StatusOfHold", " جديد ")
                                reportHold.SetParameterValue("Cancel", " ")
                            End If
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                reportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                reportHold.SetParameterValue("CustomerName", CustomerName)
                                reportHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                reportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                reportHold.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                reportHold.SetParameterValue("CustomerName", _R_CustomerName)
                                reportHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            ' The ticket targets the printer it was built for. If that name is
                            ' rejected, a contains-match WMI search is tried first, and then the
                            ' invoice printer as a further fallback.
                            Try
                                reportHold.PrintOptions.PrinterName = dtPrinterNames.Rows(i)("PrinterNameTex")
                            Catch ex As Exception
                                Dim Found As Boolean = False

                                Try
                                    Dim PrinterName As String = dtPrinterNames.Rows(i)("PrinterNameTex")
                                    Dim searcher1 As New ManagementObjectSearcher(
                                "Select * from Win32_Printer where name like '%" & PrinterName.Replace("\", "\\").Replace("'", "\'") & "%'")

                                    Dim coll As ManagementObjectCollection = searcher1.Get()

                                    For Each printer As ManagementObject In coll
                                        reportHold.PrintOptions.PrinterName = printer("name")
                                        ' Found turns True only if the query returned at least one
                                        ' printer, which is what suppresses the invoice-printer
                                        ' search below.
                                        Found = True
                                    Next
                                Catch
                                End Try
                                ' The invoice printer is searched only when no kitchen printer was found.
                                If Not Found Then
                                    Try
                                        Dim searcher1 As New ManagementObjectSearcher(
                                                          "Select * from Win32_Printer where name like '%" & PrintInvoicePrinterNameWithOutTDS.Replace("\", "\\").Replace("'", "\'") & "%'")

                                        Dim coll As ManagementObjectCollection = searcher1.Get()

                                        For Each printer As ManagementObject In coll
                                            reportHold.PrintOptions.PrinterName = printer("name")
                                        Next
                                    Catch
                                    End Try
                                End If
                            End Try
                            ' Each per-printer report and its item table are closed and disposed
                            ' inside the loop, so one document is not kept open per printer while
                            ' the rest print.
                            reportHold.PrintToPrinter(1, True, 0, 0)
                            reportHold.Close()
                            reportHold.Dispose()
                            GC.Collect()
                            dtPrinterNamesItem.Dispose()
                        End If
                    Next
                    dtPrinterNames.Dispose()
                End If

            End If

            'Print Delete item From Master item
            If dtDeleteItem.Rows.Count > 0 Then
                ' This deletion ticket runs whenever there are removed lines, even if dt was empty
                ' and no new-order ticket printed. It binds dtDeleteItem directly, without
                ' VerifyDatabase.
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            report.Load("Rpt\HoldCrystalReports.rpt")
                        Else
                            report.Load("Rpt\HoldCrystalReportsArabic.rpt")
                        End If
                    Else
                        report.Load("Rpt\HoldCrystalReportsWithCustomerName.rpt")
                    End If

                    report.SetDataSource(dtDeleteItem)
                    ' HoldNumber is set here and again in the system-type block below. For the
                    ' time-counter type the later value from _R_TableNumber is what prints.
                    report.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If PrintHoldLanguage = 1 Then
                        ' The status and Cancel captions mark this ticket as a cancellation, so it
                        ' is distinguishable from new and added items on the same printer.
                        report.SetParameterValue("StatusOfHold", " *****__Delete Order__***** ")
                        report.SetParameterValue("Cancel", "  CANCEL  ")
                    Else
                        report.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                        report.SetParameterValue("Cancel", "  الغاء الطلب  ")
                    End If
                    Try
                        report.PrintOptions.PrinterName = PrintHoldPrinterName

                    Catch ex As Exception
                        Try
                            Dim searcher1 As New ManagementObjectSearcher(
                "Select * from Win32_Printer where name like '%" & PrintHoldPrinterName.Replace("\", "\\").Replace("'", "\'") & "%'")

                            Dim coll As ManagementObjectCollection = searcher1.Get()

                            For Each printer As ManagementObject In coll
                                report.PrintOptions.PrinterName = printer("name")
                            Next
                        Catch
                        End Try
                    End Try
                    ' Same header rule as the new-order ticket: call arguments without the time
                    ' counter, shared _R_ values otherwise.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        report.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        report.SetParameterValue("CustomerName", CustomerName)
                        report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        report.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        report.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        report.SetParameterValue("CustomerName", _R_CustomerName)
                        report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If

                    report.PrintToPrinter(1, True, 0, 0)
                Else
                    ' Per printer, the data layer filters this hold's deleted items, given
                    ' dtDeleteItem, down to those routed to that printer. Only printers with a
                    ' non-empty result get a cancellation ticket.
                    Dim dtPrinterNames As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtUpdatePrinterNamesItem As New DataTable
                    For i = 0 To dtPrinterNames.Rows.Count - 1
                        Dim dtPrinterNamesItem As New DataTable
                        dtPrinterNamesItem = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderDeleteByPrinterName(dtPrinterNames.Rows(i)("PrinterNameTex"), HoldNumber, dtDeleteItem)
                        If dtPrinterNamesItem.Rows.Count > 0 Then

                            Dim CounterForNotPrintItem As Integer = 0
                            Dim reportHold As New ReportDocument
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    reportHold.Load("Rpt\HoldCrystalReports.rpt")
                                Else
                                    reportHold.Load("Rpt\HoldCrystalReportsArabic.rpt")
                                End If
                            Else
                                reportHold.Load("Rpt\HoldCrystalReportsWithCustomerName.rpt")
                            End If

                            Try
                                reportHold.VerifyDatabase()
                                reportHold.SetDataSource(dtPrinterNamesItem)
                            Catch ex As Exception
                                reportHold.SetDataSource(dtPrinterNamesItem)
                            End Try
                            If PrintHoldLanguage = 1 Then
                                reportHold.SetParameterValue("StatusOfHold", " *****__Delete Order__***** ")
                                reportHold.SetParameterValue("Cancel", "  CANCEL  ")
                            Else
                                reportHold.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                reportHold.SetParameterValue("Cancel", "  الغاء الطلب  ")
                            End If
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                reportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                reportHold.SetParameterValue("CustomerName", CustomerName)
                                reportHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                reportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                reportHold.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                reportHold.SetParameterValue("CustomerName", _R_CustomerName)
                                reportHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            ' Unlike the new-order path, there is only one WMI search here. If the
                            ' routed name matches nothing, there is no invoice-printer fallback.
                            Try

                                reportHold.PrintOptions.PrinterName = dtPrinterNames.Rows(i)("PrinterNameTex")
                            Catch ex As Exception

                                Try
                                    Dim PrinterName As String = dtPrinterNames.Rows(i)("PrinterNameTex")
                                    Dim searcher1 As New ManagementObjectSearcher(
                                "Select * from Win32_Printer where name like '%" & PrinterName.Replace("\", "\\").Replace("'", "\'") & "%'")

                                    Dim coll As ManagementObjectCollection = searcher1.Get()

                                    For Each printer As ManagementObject In coll
                                        reportHold.PrintOptions.PrinterName = printer("name")
                                    Next
                                Catch
                                End Try
                            End Try
                            reportHold.PrintToPrinter(1, True, 0, 0)
                            reportHold.Close()
                            reportHold.Dispose()
                            GC.Collect()
                            dtPrinterNamesItem.Dispose()

                        End If
                    Next
                    dtPrinterNames.Dispose()
                End If

            End If


            'Print Add item From Master item
            If dtAddItem.Rows.Count > 0 Then
                ' The addition ticket mirrors the deletion ticket, binding dtAddItem with "Add new
                ' item" captions and a blank Cancel.
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            report.Load("Rpt\HoldCrystalReports.rpt")
                        Else
                            report.Load("Rpt\HoldCrystalReportsArabic.rpt")
                        End If
                    Else
                        report.Load("Rpt\HoldCrystalReportsWithCustomerName.rpt")
                    End If

                    ' HoldNumber set here is overwritten in the system-type block below when the
                    ' time counter is in use.
                    report.SetDataSource(dtAddItem)
                    report.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If PrintHoldLanguage = 1 Then
                        report.SetParameterValue("StatusOfHold", "&&& Add new item &&&")
                        report.SetParameterValue("Cancel", " ")
                    Else
                        report.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                        report.SetParameterValue("Cancel", " ")
                    End If
                    Try
                        report.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim searcher1 As New ManagementObjectSearcher(
                "Select * from Win32_Printer where name like '%" & PrintHoldPrinterName.Replace("\", "\\").Replace("'", "\'") & "%'")

                            Dim coll As ManagementObjectCollection = searcher1.Get()

                            For Each printer As ManagementObject In coll
                                report.PrintOptions.PrinterName = printer("name")
                            Next
                        Catch
                        End Try
                    End Try
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        report.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        report.SetParameterValue("CustomerName", CustomerName)
                        report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        report.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        report.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        report.SetParameterValue("CustomerName", _R_CustomerName)
                        report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If

                    report.PrintToPrinter(1, True, 0, 0)

                Else
                    ' Per printer, the data layer filters this hold's added items, given
                    ' dtAddItem, to the ones routed to that printer.
                    Dim dtPrinterNames As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtUpdatePrinterNamesItem As New DataTable

                    For i = 0 To dtPrinterNames.Rows.Count - 1
                        Dim dtPrinterNamesItem As New DataTable
                        dtPrinterNamesItem = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderAddByPrinterName(dtPrinterNames.Rows(i)("PrinterNameTex"), HoldNumber, dtAddItem)
                        If dtPrinterNamesItem.Rows.Count > 0 Then


                            Dim CounterForNotPrintItem As Integer = 0
                            Dim reportHold As New ReportDocument

                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    reportHold.Load("Rpt\HoldCrystalReports.rpt")
                                Else
                                    reportHold.Load("Rpt\HoldCrystalReportsArabic.rpt")
                                End If
                            Else
                                reportHold.Load("Rpt\HoldCrystalReportsWithCustomerName.rpt")
                            End If

                            Try
                                reportHold.VerifyDatabase()
                                reportHold.SetDataSource(dtPrinterNamesItem)
                            Catch ex As Exception
                                reportHold.SetDataSource(dtPrinterNamesItem)
                            End Try
                            If PrintHoldLanguage = 1 Then
                                reportHold.SetParameterValue("StatusOfHold", "&&& Add new item &&&")
                                reportHold.SetParameterValue("Cancel", " ")
                            Else
                                reportHold.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                reportHold.SetParameterValue("Cancel", " ")
                            End If
                            Try
                                ' The hold printer is set first and then replaced by the routed
                                ' printer below. If the routed name is rejected and the WMI search
                                ' finds nothing, the ticket still goes to PrintHoldPrinterName or
                                ' its WMI match.
                                reportHold.PrintOptions.PrinterName = PrintHoldPrinterName
                            Catch ex As Exception
                                Try
                                    Dim searcher1 As New ManagementObjectSearcher(
                    "Select * from Win32_Printer where name like '%" & PrintHoldPrinterName.Replace("\", "\\").Replace("'", "\'") & "%'")

                                    Dim coll As ManagementObjectCollection = searcher1.Get()

                                    For Each printer As ManagementObject In coll
                                        reportHold.PrintOptions.PrinterName = printer("name")
                                    Next
                                Catch
                                End Try
                            End Try
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                reportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                reportHold.SetParameterValue("CustomerName", CustomerName)
                                reportHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                reportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                reportHold.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                reportHold.SetParameterValue("CustomerName", _R_CustomerName)
                                reportHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If

                            Try
                                ' This second assignment decides the final printer. A successful
                                ' exact or contains match overrides the hold printer chosen above.
                                reportHold.PrintOptions.PrinterName = dtPrinterNames.Rows(i)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim PrinterName As String = dtPrinterNames.Rows(i)("PrinterNameTex")
                                    Dim searcher1 As New ManagementObjectSearcher(
                                "Select * from Win32_Printer where name like '%" & PrinterName.Replace("\", "\\").Replace("'", "\'") & "%'")

                                    Dim coll As ManagementObjectCollection = searcher1.Get()

                                    For Each printer As ManagementObject In coll
                                        reportHold.PrintOptions.PrinterName = printer("name")
                                    Next
                                Catch
                                End Try
                            End Try
                            reportHold.PrintToPrinter(1, True, 0, 0)

                            reportHold.Close()
                            reportHold.Dispose()
                            GC.Collect()
                            dtPrinterNamesItem.Dispose()
                        End If

                    Next
                    dtPrinterNames.Dispose()
                End If

            End If
            ' The shared report and the three change tables are released only inside the PrintHold
            ' = 1 branch, after all three tickets have had their turn.
            report.Close()
            report.Dispose()
            GC.Collect()
            dt.Dispose()
            dtDeleteItem.Dispose()
            dtAddItem.Dispose()
        End If
    End Sub

End Class
