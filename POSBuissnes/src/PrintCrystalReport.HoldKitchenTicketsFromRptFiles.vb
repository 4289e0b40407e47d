' Turns a hold's item changes into kitchen tickets and prints them through Crystal Reports.
' GetTable first produces three tables: all items on the hold, deleted items and added items. Each
' group is then written to a temp order table with a caption code: 1 for a first send, 3 for
' deletions and 2 for additions. When PrintHold is 1, each non-empty group is printed in turn,
' new, then delete, then add. Tickets go either to the one configured hold printer or to every
' installed printer that the data layer maps items to. Class-level settings choose the template,
' language, parameters and printer.
Imports POSDataAccess

Partial Public Class PrintCrystalReport


    '**************************************************************************************
    '*************************Hold Kitchen*************************************************
    '**************************************************************************************
    '**************************************************************************************

    'hold Kitchen
    Public Shared Sub PrintHoldCrystalReport1111(ByVal dtInformation As DataTable, ByVal HoldNumber As Integer, ByVal CustomerName As String, ByVal OrderNo As Integer, ByVal LetterInTheHoldBuissnes As String)

        Static s_dtInformation As DataTable = dtInformation

        ' The code below reads Rows on these three tables with no New of its own, so it relies on
        ' GetTable assigning all three through its arguments.
        Dim dtNewItemDetailToKitchenPrinter As DataTable
        Dim dtDeleteItemDetailToKitchenPrinter As DataTable
        Dim dtAddItemDetailToKitchenPrinter As DataTable
        ' Reset for every deleted row, so it records only whether that row found at least one
        ' matching item in the current order.
        Dim bln1AddNewItems As Boolean = False
        Dim blnIsResetHold As Boolean

        ' Everything after this call depends on the tables it fills. The temp-table writes happen
        ' here, before the Try, so they stay in place even if printing later throws.
        GetTable(dtNewItemDetailToKitchenPrinter, dtDeleteItemDetailToKitchenPrinter, dtAddItemDetailToKitchenPrinter, dtInformation, HoldNumber, blnIsResetHold)

        'fill dtNewItemDetailToKitchenPrinter to save data caption 1 -new order no caption-
        If dtInformation.Rows.Count > 0 Then
            ' The table is cleared and refilled only on a first send, meaning no deletions and no
            ' additions. If either table has rows, the hold is treated as edited, and the existing
            ' temp rows for this hold are kept and only extended by the blocks below.
            If dtDeleteItemDetailToKitchenPrinter.Rows.Count = 0 AndAlso dtAddItemDetailToKitchenPrinter.Rows.Count = 0 Then

                'delete temp table
                InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)

                ' Each current item is copied with caption 1. The loop index t is passed as the
                ' row position, so items keep the order they have in dtInformation, for example 0,
                ' 1 and 2 for a three-item order.
                For t As Integer = 0 To dtInformation.Rows.Count - 1
                    InvoiceDataAcces.AddNewTempSlaveTableFirstTime(dtInformation.Rows(t).Item("SalePrice"), HoldNumber, dtInformation.Rows(t).Item("Barcode"), dtInformation.Rows(t).Item("ItemName"), dtInformation.Rows(t).Item("G_ID"), dtInformation.Rows(t).Item("Unit_No"), dtInformation.Rows(t).Item("Quantity"), dtInformation.Rows(t).Item("Services"), dtInformation.Rows(t).Item("P_Cost"), dtInformation.Rows(t).Item("Discount"), dtInformation.Rows(t).Item("Tax"), True, dtInformation.Rows(t).Item("Price_Type"), dtInformation.Rows(t).Item("P_ID"), dtInformation.Rows(t).Item("NumberOfPrint"), dtInformation.Rows(t).Item("OldHoldNumber"), dtInformation.Rows(t).Item("QtyInHold"), t, dtInformation.Rows(t).Item("isFamilyCombo"), CustomerName, False, 1)
                Next

            End If
        End If
        'fill dtDeleteItemDetailToKitchenPrinter to save data caption 3 -delete order no caption-
        If dtDeleteItemDetailToKitchenPrinter.Rows.Count > 0 Then

            'get max order no to save in temp table
            Dim int32OrderNoTemp As Integer = Invoice.GetMaxOrderNo(HoldNumber)

            ' Each deleted item is matched to current items by comparing ItemName with
            ' Product_Desc as plain text, not by product id.
            For t As Integer = 0 To dtDeleteItemDetailToKitchenPrinter.Rows.Count - 1
                bln1AddNewItems = False
                For y As Integer = 0 To dtInformation.Rows.Count - 1
                    ' Every current row with the same name is written, so an item that appears
                    ' twice in dtInformation produces two caption-3 rows for a single deletion.
                    If dtInformation.Rows(y).Item("ItemName") = dtDeleteItemDetailToKitchenPrinter.Rows(t).Item("Product_Desc") Then
                        InvoiceDataAcces.AddNewTempSlaveTable(dtInformation.Rows(y).Item("SalePrice"), HoldNumber, dtInformation.Rows(y).Item("Barcode"), dtInformation.Rows(y).Item("ItemName"), dtInformation.Rows(y).Item("G_ID"), dtInformation.Rows(y).Item("Unit_No"), dtInformation.Rows(y).Item("Quantity"), dtInformation.Rows(y).Item("Services"), dtInformation.Rows(y).Item("P_Cost"), dtInformation.Rows(y).Item("Discount"), dtInformation.Rows(y).Item("Tax"), True, dtInformation.Rows(y).Item("Price_Type"), dtInformation.Rows(y).Item("P_ID"), dtInformation.Rows(y).Item("NumberOfPrint"), dtInformation.Rows(y).Item("OldHoldNumber"), dtInformation.Rows(y).Item("QtyInHold"), y, dtInformation.Rows(y).Item("isFamilyCombo"), CustomerName, False, int32OrderNoTemp, 3)
                        bln1AddNewItems = True
                    End If
                Next y

                ' When nothing in the current order shares the deleted item's name, for example a
                ' dish removed entirely, a placeholder row is written instead. It keeps only the
                ' description, SubCategorieId and P_Qty, and zeros every price, cost and id field.
                If bln1AddNewItems = False Then
                    InvoiceDataAcces.AddNewTempSlaveTable(0, HoldNumber, 0, dtDeleteItemDetailToKitchenPrinter.Rows(t).Item("Product_Desc"), dtDeleteItemDetailToKitchenPrinter.Rows(t).Item("SubCategorieId"), 0, dtDeleteItemDetailToKitchenPrinter.Rows(t).Item("P_Qty"), 0, 0, 0, 0, True, 0, 0, 0, 0, 0, 0, 0, CustomerName, False, int32OrderNoTemp, 3)
                End If

            Next t

        End If

        'fill dtAddItemDetailToKitchenPrinter to save data caption 2 -new order no caption-
        If dtAddItemDetailToKitchenPrinter.Rows.Count > 0 Then
            ' The order number is read once for this block, so every caption-2 row written below
            ' shares it.
            Dim int32OrderNoTemp As Integer = Invoice.GetMaxOrderNo(HoldNumber)

            ' Unlike the delete block, there is no fallback here: an added row whose Product_Desc
            ' matches no ItemName writes nothing to the temp table.
            For t As Integer = 0 To dtAddItemDetailToKitchenPrinter.Rows.Count - 1
                For y As Integer = 0 To dtInformation.Rows.Count - 1
                    If dtInformation.Rows(y).Item("ItemName") = dtAddItemDetailToKitchenPrinter.Rows(t).Item("Product_Desc") Then
                        InvoiceDataAcces.AddNewTempSlaveTable(dtInformation.Rows(y).Item("SalePrice"), HoldNumber, dtInformation.Rows(y).Item("Barcode"), dtInformation.Rows(y).Item("ItemName"), dtInformation.Rows(y).Item("G_ID"), dtInformation.Rows(y).Item("Unit_No"), dtInformation.Rows(y).Item("Quantity"), dtInformation.Rows(y).Item("Services"), dtInformation.Rows(y).Item("P_Cost"), dtInformation.Rows(y).Item("Discount"), dtInformation.Rows(y).Item("Tax"), True, dtInformation.Rows(y).Item("Price_Type"), dtInformation.Rows(y).Item("P_ID"), dtInformation.Rows(y).Item("NumberOfPrint"), dtInformation.Rows(y).Item("OldHoldNumber"), dtInformation.Rows(y).Item("QtyInHold"), y, dtInformation.Rows(y).Item("isFamilyCombo"), CustomerName, False, int32OrderNoTemp, 2)
                    End If
                Next y

            Next t

        End If

        ' In single-printer mode this one report object serves all three ticket kinds in turn.
        ' Each block therefore loads its own template and sets its own data source and parameters
        ' before printing.
        Dim rptInvoice As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' Exceptions from loading, data binding, parameters or printing are not caught at this
        ' level. They leave the method after the Finally block runs.
        Try
        ' With PrintHold other than 1, the temp tables above are still written, but nothing prints
        ' and only the report object is disposed.
        If PrintHold = 1 Then

            ' The new-items ticket prints only when GetTable put rows in this table. An edit with
            ' only deletions or additions skips straight to those blocks.
            If dtNewItemDetailToKitchenPrinter.Rows.Count > 0 Then

                ' A value of 1 means all tickets go to the single PrintHoldPrinterName. Any other
                ' value routes items per printer through the data layer.
                If 1 = PrintTypeOfKitchenPrinterName Then
                    ' The template is chosen by restaurant mode and language. Outside
                    ' WithOutTimeCounter mode the customer-name template is used whatever the
                    ' language setting.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            rptInvoice.Load("Rpt\HoldCrystalReports.rpt")
                        Else
                            rptInvoice.Load("Rpt\HoldCrystalReportsArabic.rpt")
                        End If
                    Else
                        rptInvoice.Load("Rpt\HoldCrystalReportsWithCustomerName.rpt")
                    End If
                    ' If VerifyDatabase throws, the data source is still bound in the Catch. If
                    ' SetDataSource itself throws, it is tried once more there, and a second
                    ' failure escapes to the outer Finally.
                    Try
                        rptInvoice.VerifyDatabase()
                        rptInvoice.SetDataSource(dtNewItemDetailToKitchenPrinter)

                    Catch ex As Exception
                        rptInvoice.SetDataSource(dtNewItemDetailToKitchenPrinter)
                    End Try

                    ' Language 1 gives the English captions, and any other value gives the Arabic
                    ' ones. A new order always sends a blank Cancel text.
                    If PrintHoldLanguage = 1 Then
                        rptInvoice.SetParameterValue("StatusOfHold", " New Order ")
                        rptInvoice.SetParameterValue("Cancel", " ")
                    Else
                        rptInvoice.SetParameterValue("StatusOfHold", " جديد ")
                        rptInvoice.SetParameterValue("Cancel", " ")
                    End If
                    ' An exact printer name is tried first. Only when the engine rejects it does
                    ' the code fall back to a WMI search by partial name.
                    Try
                        rptInvoice.PrintOptions.PrinterName = PrintHoldPrinterName

                    Catch ex As Exception

                        Try
                            ' In the WQL string, backslashes are doubled and single quotes escaped
                            ' so the configured name stays inside the quoted LIKE pattern. The %
                            ' signs match any installed printer whose name contains it.
                            Dim ps1 As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                            ' Each match overwrites the printer name, so the last one enumerated
                            ' wins. For example, "Kitchen" matching "Kitchen 1" and "Kitchen 2"
                            ' selects whichever WMI returns last. No match, or a WMI error, leaves
                            ' the name as it was.
                            For Each p As Management.ManagementObject In ps1.Get
                                rptInvoice.PrintOptions.PrinterName = p("name")
                            Next
                        Catch ex2 As Exception
                        End Try

                    End Try
                    ' In WithOutTimeCounter mode the hold number and customer come from the
                    ' arguments. Otherwise they come from the class-level _R_ values. CaptionType
                    ' is set only on this branch.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        rptInvoice.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        rptInvoice.SetParameterValue("CustomerName", CustomerName)
                        rptInvoice.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        rptInvoice.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        rptInvoice.SetParameterValue("CustomerName", _R_CustomerName)

                    End If
                    ' One copy, collated, every page.
                    rptInvoice.PrintToPrinter(1, True, 0, 0)
                Else
                    Dim dtNewItemDetailToKitchenPrinter_BY_PrinterName As DataTable
                    ' Each row of this table supplies a printer name in PrinterNameTex. One ticket
                    ' per printer is produced below, and only for printers that have items.
                    Dim dtPrinters As DataTable = SharedModule.dtGetAllPrintersInstalledOnComputer
                    Dim dtNewItemDetailToKitchenPrinter_Temp As New DataTable

                    ' An empty printer table means no new-items ticket is printed at all in this
                    ' mode.
                    For int32 As Integer = 0 To dtPrinters.Rows.Count - 1

                        dtNewItemDetailToKitchenPrinter_BY_PrinterName = New DataTable

                        ' The data layer selects the hold's items that belong to this printer,
                        ' queried by HoldNumber. Unlike the delete and add lookups, it is not
                        ' given the changed-items table.
                        dtNewItemDetailToKitchenPrinter_BY_PrinterName = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfHoldOrderByPrinterName(dtPrinters.Rows(int32).Item("PrinterNameTex"), HoldNumber)

                        If dtNewItemDetailToKitchenPrinter_BY_PrinterName.Rows.Count > 0 Then
                            Dim int32Counter As Integer = 0

                            ' A separate report object per printer is printed, closed and disposed
                            ' inside the loop, so no template or parameter carries over between
                            ' printers.
                            Dim rptInvoice_1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument

                            ' In per-printer mode the template depends on nR_ID instead of the
                            ' restaurant mode used in single-printer mode, so the two settings
                            ' must agree for the parameters set below to match the loaded
                            ' template.
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    rptInvoice_1.Load("Rpt\HoldCrystalReports.rpt")
                                Else
                                    rptInvoice_1.Load("Rpt\HoldCrystalReportsArabic.rpt")
                                End If
                            Else
                                rptInvoice_1.Load("Rpt\HoldCrystalReportsWithCustomerName.rpt")
                            End If

                            Try
                                rptInvoice_1.VerifyDatabase()
                                rptInvoice_1.SetDataSource(dtNewItemDetailToKitchenPrinter_BY_PrinterName)

                            Catch ex As Exception
                                rptInvoice_1.SetDataSource(dtNewItemDetailToKitchenPrinter_BY_PrinterName)
                            End Try

                            If PrintHoldLanguage = 1 Then
                                rptInvoice_1.SetParameterValue("StatusOfHold", " New Order ")
                                rptInvoice_1.SetParameterValue("Cancel", " ")
                            Else
                                rptInvoice_1.SetParameterValue("StatusOfHold", " جديد ")
                                rptInvoice_1.SetParameterValue("Cancel", " ")
                            End If


                            ' The non-restaurant branch also sends ShortNameOfTheNumbering and
                            ' CaptionType. This suits the customer-name template that the nR_ID
                            ' choice above loads in that case.
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                rptInvoice_1.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                rptInvoice_1.SetParameterValue("CustomerName", CustomerName)
                                rptInvoice_1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                rptInvoice_1.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                rptInvoice_1.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                rptInvoice_1.SetParameterValue("CustomerName", _R_CustomerName)
                                rptInvoice_1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If

                            ' The printer named in the printer table is tried first. The fallbacks
                            ' below run only when the engine throws on that name.
                            Try
                                rptInvoice_1.PrintOptions.PrinterName = dtPrinters.Rows(int32).Item("PrinterNameTex")

                            Catch ex As Exception
                                ' Set when the partial-name search assigns at least one printer.
                                ' It decides whether the invoice printer is tried next.
                                Dim Found As Boolean = False
                                Try
                                    Dim strPrinterName As String = dtPrinters.Rows(int32).Item("PrinterNameTex")
                                    ' Same escaping and substring match as the single-printer
                                    ' search, applied to this loop's printer name. The last match
                                    ' enumerated is kept.
                                    Dim ps2 As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(strPrinterName, "\", "\\"), "'", "\'") & "%'")
                                    For Each p As Management.ManagementObject In ps2.Get
                                        rptInvoice_1.PrintOptions.PrinterName = p("name")
                                        Found = True
                                    Next
                                Catch ex2 As Exception
                                End Try

                                ' The invoice printer is searched only when no kitchen printer was found.
                                If Not Found Then
                                    Try
                                        ' Uses the invoice printer name with the same escaping. If
                                        ' this search also finds nothing, the report prints
                                        ' wherever its printer setting already points.
                                        Dim ps1 As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintInvoicePrinterNameWithOutTDS, "\", "\\"), "'", "\'") & "%'")
                                        For Each p As Management.ManagementObject In ps1.Get
                                            rptInvoice_1.PrintOptions.PrinterName = p("name")
                                        Next
                                    Catch ex2 As Exception
                                    End Try
                                End If
                            End Try

                            ' Printing comes before Close and Dispose. Reversing them would
                            ' release the report before it is sent.
                            rptInvoice_1.PrintToPrinter(1, True, 0, 0)
                            rptInvoice_1.Close()
                            rptInvoice_1.Dispose()
                            ' Forces a collection after each printer's report is released. The
                            ' loop can create one report object per installed printer.
                            GC.Collect()
                            dtNewItemDetailToKitchenPrinter_BY_PrinterName.Dispose()
                        End If

                    Next
                    ' Disposed after the loop because every iteration reads PrinterNameTex from
                    ' it.
                    dtPrinters.Dispose()

                End If

            End If

            ' Runs independently of the new-items block, so an edit with both deletions and
            ' additions prints a delete ticket and then an add ticket.
            If dtDeleteItemDetailToKitchenPrinter.Rows.Count > 0 Then

                ' Same single-printer versus per-printer switch as the new-items block.
                If 1 = PrintTypeOfKitchenPrinterName Then

                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            rptInvoice.Load("Rpt\HoldCrystalReports.rpt")
                        Else
                            rptInvoice.Load("Rpt\HoldCrystalReportsArabic.rpt")
                        End If
                    Else
                        rptInvoice.Load("Rpt\HoldCrystalReportsWithCustomerName.rpt")
                    End If


                    ' Binds the whole deletion table without the VerifyDatabase step used for new
                    ' items. A binding failure here goes straight to the outer Finally.
                    rptInvoice.SetDataSource(dtDeleteItemDetailToKitchenPrinter)
                    rptInvoice.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If PrintHoldLanguage = 1 Then
                        rptInvoice.SetParameterValue("StatusOfHold", " *****__Delete Order__***** ")
                        rptInvoice.SetParameterValue("Cancel", "  CANCEL  ")
                    Else
                        rptInvoice.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                        rptInvoice.SetParameterValue("Cancel", "  الغاء الطلب  ")
                    End If
                    ' For deletions the fallback stops at the partial-name search. The invoice
                    ' printer is not tried in this single-printer path.
                    Try
                        rptInvoice.PrintOptions.PrinterName = PrintHoldPrinterName

                    Catch ex As Exception
                        Try
                            Dim ps1 As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                            For Each p As Management.ManagementObject In ps1.Get
                                rptInvoice.PrintOptions.PrinterName = p("name")
                            Next
                        Catch ex2 As Exception
                        End Try
                    End Try
                    ' HoldNumber is set again here from the same source as above, and the later
                    ' value is the one the report uses. CaptionType is not set for delete tickets
                    ' in this mode.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        rptInvoice.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        rptInvoice.SetParameterValue("CustomerName", CustomerName)
                    Else
                        rptInvoice.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        rptInvoice.SetParameterValue("CustomerName", _R_CustomerName)
                    End If

                    rptInvoice.PrintToPrinter(1, True, 0, 0)
                Else
                    Dim dtDeleteItemDetailToKitchenPrinter_BY_PrinterName As DataTable
                    Dim dtPrinters As DataTable = SharedModule.dtGetAllPrintersInstalledOnComputer
                    Dim dtDeleteItemDetailToKitchenPrinter_Temp As New DataTable

                    ' An empty printer table means no delete ticket is printed at all in this
                    ' mode.
                    For int32 As Integer = 0 To dtPrinters.Rows.Count - 1

                        dtDeleteItemDetailToKitchenPrinter_BY_PrinterName = New DataTable

                        ' The deletion table is passed in as well, so the data layer can limit
                        ' each printer's ticket to deleted items rather than the whole hold.
                        dtDeleteItemDetailToKitchenPrinter_BY_PrinterName = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfHoldOrderDeleteByPrinterName(dtPrinters.Rows(int32).Item("PrinterNameTex"), HoldNumber, dtDeleteItemDetailToKitchenPrinter)

                        ' Printers with no deleted items get no report object and no ticket.
                        If dtDeleteItemDetailToKitchenPrinter_BY_PrinterName.Rows.Count > 0 Then
                            Dim int32Counter As Integer = 0

                            Dim rptInvoice_1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument


                            ' Same nR_ID template rule as the per-printer new-items path.
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    rptInvoice_1.Load("Rpt\HoldCrystalReports.rpt")
                                Else
                                    rptInvoice_1.Load("Rpt\HoldCrystalReportsArabic.rpt")
                                End If
                            Else
                                rptInvoice_1.Load("Rpt\HoldCrystalReportsWithCustomerName.rpt")
                            End If


                            Try
                                rptInvoice_1.VerifyDatabase()
                                rptInvoice_1.SetDataSource(dtDeleteItemDetailToKitchenPrinter_BY_PrinterName)

                            Catch ex As Exception
                                rptInvoice_1.SetDataSource(dtDeleteItemDetailToKitchenPrinter_BY_PrinterName)
                            End Try

                            ' Delete tickets carry a visible Cancel text in both languages, which
                            ' the new and add tickets leave blank.
                            If PrintHoldLanguage = 1 Then
                                rptInvoice_1.SetParameterValue("StatusOfHold", " *****__Delete Order__***** ")
                                rptInvoice_1.SetParameterValue("Cancel", "  CANCEL  ")
                            Else
                                rptInvoice_1.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                rptInvoice_1.SetParameterValue("Cancel", "  الغاء الطلب  ")
                            End If

                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                rptInvoice_1.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                rptInvoice_1.SetParameterValue("CustomerName", CustomerName)
                                rptInvoice_1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                rptInvoice_1.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                rptInvoice_1.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                rptInvoice_1.SetParameterValue("CustomerName", _R_CustomerName)
                                rptInvoice_1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If

                            ' Unlike the new-items loop, there is no invoice-printer fallback
                            ' after the partial-name search. If both lookups fail, the printer
                            ' name stays as it was before this block.
                            Try
                                rptInvoice_1.PrintOptions.PrinterName = dtPrinters.Rows(int32).Item("PrinterNameTex")

                            Catch ex As Exception
                                Try
                                    Dim strPrinterName As String = dtPrinters.Rows(int32).Item("PrinterNameTex")
                                    ' Same escaping and last-match-wins behaviour as the other WMI
                                    ' searches, using this loop's printer name.
                                    Dim ps2 As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(strPrinterName, "\", "\\"), "'", "\'") & "%'")
                                    For Each p As Management.ManagementObject In ps2.Get
                                        rptInvoice_1.PrintOptions.PrinterName = p("name")
                                    Next
                                Catch ex2 As Exception
                                End Try
                            End Try

                            ' The same print, close, dispose and collect sequence as the new-items
                            ' loop, repeated once for each printer that has deleted items.
                            rptInvoice_1.PrintToPrinter(1, True, 0, 0)
                            rptInvoice_1.Close()
                            rptInvoice_1.Dispose()
                            GC.Collect()
                            dtDeleteItemDetailToKitchenPrinter_BY_PrinterName.Dispose()
                        End If

                    Next
                    dtPrinters.Dispose()

                End If

            End If

            ' Printed last, after any new-items and delete tickets, for items GetTable reported as
            ' added to an existing hold.
            If dtAddItemDetailToKitchenPrinter.Rows.Count > 0 Then

                If 1 = PrintTypeOfKitchenPrinterName Then

                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            rptInvoice.Load("Rpt\HoldCrystalReports.rpt")
                        Else
                            rptInvoice.Load("Rpt\HoldCrystalReportsArabic.rpt")
                        End If
                    Else
                        rptInvoice.Load("Rpt\HoldCrystalReportsWithCustomerName.rpt")
                    End If
                    ' As with deletions, the table is bound directly with no VerifyDatabase step
                    ' and no retry.
                    rptInvoice.SetDataSource(dtAddItemDetailToKitchenPrinter)
                    rptInvoice.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If PrintHoldLanguage = 1 Then
                        ' The "&&&" caption marks addition tickets in both languages, and Cancel
                        ' is left blank.
                        rptInvoice.SetParameterValue("StatusOfHold", "&&& Add new item &&&")
                        rptInvoice.SetParameterValue("Cancel", " ")
                    Else
                        rptInvoice.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                        rptInvoice.SetParameterValue("Cancel", " ")
                    End If

                    ' Same exact-name-then-partial-name lookup against the hold printer as the
                    ' other single-printer tickets.
                    Try
                        rptInvoice.PrintOptions.PrinterName = PrintHoldPrinterName

                    Catch ex As Exception
                        Try
                            Dim ps1 As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                            For Each p As Management.ManagementObject In ps1.Get
                                rptInvoice.PrintOptions.PrinterName = p("name")
                            Next
                        Catch ex2 As Exception
                        End Try
                    End Try
                    ' HoldNumber is reassigned here as in the delete block. CaptionType is not set
                    ' for add tickets in single-printer mode.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        rptInvoice.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        rptInvoice.SetParameterValue("CustomerName", CustomerName)
                    Else
                        rptInvoice.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        rptInvoice.SetParameterValue("CustomerName", _R_CustomerName)
                    End If
                    rptInvoice.PrintToPrinter(1, True, 0, 0)
                Else
                    Dim dtAddItemDetailToKitchenPrinter_BY_PrinterName As DataTable
                    Dim dtPrinters As DataTable = SharedModule.dtGetAllPrintersInstalledOnComputer
                    Dim dtAddItemDetailToKitchenPrinter_Temp As New DataTable

                    For int32 As Integer = 0 To dtPrinters.Rows.Count - 1

                        dtAddItemDetailToKitchenPrinter_BY_PrinterName = New DataTable

                        ' The added-items table is passed so each printer receives only the
                        ' additions routed to it.
                        dtAddItemDetailToKitchenPrinter_BY_PrinterName = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfHoldOrderAddByPrinterName(dtPrinters.Rows(int32).Item("PrinterNameTex"), HoldNumber, dtAddItemDetailToKitchenPrinter)

                        If dtAddItemDetailToKitchenPrinter_BY_PrinterName.Rows.Count > 0 Then
                            Dim int32Counter As Integer = 0

                            Dim rptInvoice_1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument

                            ' Same nR_ID template rule as the other per-printer loops.
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    rptInvoice_1.Load("Rpt\HoldCrystalReports.rpt")
                                Else
                                    rptInvoice_1.Load("Rpt\HoldCrystalReportsArabic.rpt")
                                End If
                            Else
                                rptInvoice_1.Load("Rpt\HoldCrystalReportsWithCustomerName.rpt")
                            End If

                            Try
                                rptInvoice_1.VerifyDatabase()
                                rptInvoice_1.SetDataSource(dtAddItemDetailToKitchenPrinter_BY_PrinterName)

                            Catch ex As Exception
                                rptInvoice_1.SetDataSource(dtAddItemDetailToKitchenPrinter_BY_PrinterName)
                            End Try

                            If PrintHoldLanguage = 1 Then
                                rptInvoice_1.SetParameterValue("StatusOfHold", "&&& Add new item &&&")
                                rptInvoice_1.SetParameterValue("Cancel", " ")
                            Else
                                rptInvoice_1.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                rptInvoice_1.SetParameterValue("Cancel", " ")
                            End If
                            ' In this loop the hold printer is assigned first. The per-printer
                            ' assignment below replaces it whenever that succeeds, so this value
                            ' only matters when both of that block's lookups fail.
                            Try
                                rptInvoice_1.PrintOptions.PrinterName = PrintHoldPrinterName

                            Catch ex As Exception

                                Try
                                    Dim ps1 As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                                    For Each p As Management.ManagementObject In ps1.Get
                                        rptInvoice_1.PrintOptions.PrinterName = p("name")
                                    Next
                                Catch ex2 As Exception
                                End Try
                            End Try
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                rptInvoice_1.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                rptInvoice_1.SetParameterValue("CustomerName", CustomerName)
                                rptInvoice_1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                rptInvoice_1.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                rptInvoice_1.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                rptInvoice_1.SetParameterValue("CustomerName", _R_CustomerName)
                                rptInvoice_1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If

                            ' Exact name from the printer table first, then the partial-name WMI
                            ' search. There is no invoice-printer fallback in this loop.
                            Try
                                rptInvoice_1.PrintOptions.PrinterName = dtPrinters.Rows(int32).Item("PrinterNameTex")

                            Catch ex As Exception
                                Try
                                    Dim strPrinterName As String = dtPrinters.Rows(int32).Item("PrinterNameTex")
                                    Dim ps2 As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(strPrinterName, "\", "\\"), "'", "\'") & "%'")
                                    For Each p As Management.ManagementObject In ps2.Get
                                        rptInvoice_1.PrintOptions.PrinterName = p("name")
                                    Next
                                Catch ex2 As Exception
                                End Try
                            End Try


                            ' One copy per printer that has added items. Each report and its
                            ' per-printer table are released before the next printer is handled.
                            rptInvoice_1.PrintToPrinter(1, True, 0, 0)
                            rptInvoice_1.Close()
                            rptInvoice_1.Dispose()
                            GC.Collect()
                            dtAddItemDetailToKitchenPrinter_BY_PrinterName.Dispose()
                        End If

                    Next
                    dtPrinters.Dispose()

                End If

            End If


            ' This cleanup runs only inside PrintHold = 1. rptInvoice is closed even when no
            ' single-printer ticket loaded it.
            rptInvoice.Close()
            ' rptInvoice is released here, and again in the Finally below, whether or not a
            ' single-printer ticket was loaded into it.
            rptInvoice.Dispose()
            GC.Collect()
            ' The three tables from GetTable are disposed only when PrintHold is 1. Every printing
            ' block that reads them has already finished at this point.
            dtNewItemDetailToKitchenPrinter.Dispose()
            dtDeleteItemDetailToKitchenPrinter.Dispose()
            dtAddItemDetailToKitchenPrinter.Dispose()
        End If
        Finally
            ' Runs both on normal completion and when any load, bind, parameter or print step
            ' above throws, so the shared report object is released on every exit path of the Try.
            rptInvoice.Dispose()
        End Try

    End Sub
End Class
