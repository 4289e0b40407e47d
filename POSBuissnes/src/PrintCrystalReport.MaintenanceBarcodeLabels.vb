' Records changes to a held order and prints kitchen tickets for them through Crystal Reports.
' MaintenanceBarcode first asks GetTable for three tables: the items ticket data, the deleted rows
' and the added rows. It then writes the matching order lines to the temporary order table, doing
' a full first-time write when there are no deletions or additions. Program settings decide
' whether to print, which printer to use, and whether captions come from ChangeReports or fixed
' Arabic text. Each non-empty table becomes a ticket, printed either to the one settings printer
' or split across every installed kitchen printer. CloseReportDocuments releases the shared report
' documents once at the end.
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports POSDataAccess
Imports POSDataAccess.Print_Table_DataAcces

Partial Public Class PrintCrystalReport

    'MaintenanceBarcode'
    Public Shared Sub MaintenanceBarcode(ByVal dtInformation As DataTable, ByVal HoldNumber As Integer, ByVal CustomerName As String, ByVal OrderNo As Integer, ByVal LetterInTheHoldBuissnes As String, ByVal WaterID As Integer, ByVal TabelSetNo As Integer,
                                        ByVal CompID As Integer, ByVal BranchID As Integer)
        ' Runs in three stages, in order: write the order lines to the temporary table, read the
        ' print settings, then print up to three tickets (items, deleted, added). dtTable,
        ' dtDelete and dtTempOrder are declared without values. Everything after GetTable reads
        ' them through Rows.Count, so it relies on GetTable assigning all three.
        Dim dtTable As DataTable
        Dim dtDelete As DataTable
        Dim dtTempOrder As DataTable
        Dim ExList As String
        Dim nExist As Boolean
        Dim ThisItemRepeatted As Boolean = False

        ' Both lookups run before any setting is checked, even when printing is switched off. The
        ' tickets read Tables(0).Rows(0) of the company set and Tables(0).Rows(0) of the customer
        ' set, so each set needs at least one row whenever a ticket is built.
        Dim dtCompInfo As DataSet = Company.GetAll_CompanyInformations()
        ' The customer is looked up by name within the CompID and BranchID arguments. An empty
        ' CustomerName still goes through this lookup.
        Dim ds As DataSet = Customer.GetCustomerTreeInformations_ByName(CustomerName, CompID, BranchID)
        Static dtInf As DataTable = dtInformation
        ' Fills the three change tables and nExist from the incoming lines and the hold number.
        ' Nothing below reads nExist.
        GetTable(dtTable, dtDelete, dtTempOrder, dtInformation, HoldNumber, nExist)

        ' First-time write: when order lines exist but there are no deleted and no added rows, the
        ' hold's temporary orders are cleared and every line is written again. Example: three
        ' lines with both change tables empty clear the hold, then write rows at positions 0, 1
        ' and 2.
        If dtInformation.Rows.Count > 0 Then
            If dtDelete.Rows.Count = 0 AndAlso dtTempOrder.Rows.Count = 0 Then
                POSDataAccess.InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)
                For i = 0 To dtInformation.Rows.Count - 1
                    ' Each row passes its loop index as its position and the constant 1 in the
                    ' slot where the change writes below pass MaxOrdeNo. It also passes the
                    ' WaterID and TabelSetNo arguments unchanged.
                    POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTableFirstTime(dtInformation.Rows(i)("SalePrice"), HoldNumber, dtInformation.Rows(i)("Barcode"),
                                                                         dtInformation.Rows(i)("ItemName"), dtInformation.Rows(i)("G_ID"), dtInformation.Rows(i)("Unit_No"),
                                                                         dtInformation.Rows(i)("Quantity"),
                                                                         dtInformation.Rows(i)("Services"), dtInformation.Rows(i)("P_Cost"),
                                                                         dtInformation.Rows(i)("Discount"), dtInformation.Rows(i)("Tax"), True, dtInformation.Rows(i)("Price_Type"),
                                                                         dtInformation.Rows(i)("P_ID"), dtInformation.Rows(i)("NumberOfPrint"), dtInformation.Rows(i)("OldHoldNumber"), dtInformation.Rows(i)("QtyInHold"), i, dtInformation.Rows(i)("isFamilyCombo"), CustomerName, False, 1, WaterID, TabelSetNo)
                Next
            End If
        End If
        ' Deletions: every deleted row produces at least one write, either from matching order
        ' lines or from the placeholder below.
        If dtDelete.Rows.Count > 0 Then
            ' Read once before the loop, so every deletion write in this call carries the same
            ' MaxOrdeNo, however many rows the loop adds.
            Dim MaxOrdeNo As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For i = 0 To dtDelete.Rows.Count - 1
                ' Reset for each deleted row, so the placeholder below reacts only to matches for
                ' this row and not to an earlier one.
                ThisItemRepeatted = False
                For j = 0 To dtInformation.Rows.Count - 1
                    ' A line matches a deleted row by item name. A line whose quantity dropped to
                    ' zero is a deleted row itself, so it is written once. Each write passes
                    ' status 3.
                    If dtInformation.Rows(j)("ItemName") = dtDelete.Rows(i)("Product_Desc") Then
                        ' Every order line whose ItemName equals the Product_Desc is written. Two
                        ' matching lines therefore give two writes for one deleted row, each using
                        ' its own index j as the position.
                        POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(j)("SalePrice"), HoldNumber, dtInformation.Rows(j)("Barcode"),
                                                                          dtInformation.Rows(j)("ItemName"), dtInformation.Rows(j)("G_ID"), dtInformation.Rows(j)("Unit_No"),
                                                                          dtInformation.Rows(j)("Quantity"),
                                                                          dtInformation.Rows(j)("Services"), dtInformation.Rows(j)("P_Cost"), dtInformation.Rows(j)("Discount"),
                                                                          dtInformation.Rows(j)("Tax"), True, dtInformation.Rows(j)("Price_Type"), dtInformation.Rows(j)("P_ID"), dtInformation.Rows(j)("NumberOfPrint"), dtInformation.Rows(j)("OldHoldNumber"), dtInformation.Rows(j)("QtyInHold"), j, dtInformation.Rows(j)("isFamilyCombo"), CustomerName, False, MaxOrdeNo, 3, WaterID, TabelSetNo)
                        ThisItemRepeatted = True
                    End If
                Next
                ' When no order line carries the deleted name, a placeholder is written from the
                ' deleted row alone. It takes Product_Desc, SubCategorieId and P_Qty, and puts
                ' zero in the price, barcode, unit, cost, discount, tax, price type, id and
                ' position slots. Example: deleting "Tea" with no "Tea" line left writes one
                ' zero-priced "Tea" row with the deleted quantity.
                If ThisItemRepeatted = False Then
                    POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(0, HoldNumber, 0, dtDelete.Rows(i)("Product_Desc"), dtDelete.Rows(i)("SubCategorieId"), 0,
                                                                      dtDelete.Rows(i)("P_Qty"), 0, 0, 0, 0, True, 0, 0, 0, 0, 0, 0, 0, CustomerName, False, MaxOrdeNo, 3, WaterID, TabelSetNo)
                End If
            Next
        End If

        ' Additions use the same name matching as deletions but with status 2. An added row whose
        ' name matches no order line writes nothing, because this loop has no placeholder
        ' fallback.
        If dtTempOrder.Rows.Count > 0 Then
            ' Read separately from the deletion number and after the deletion writes above have
            ' run.
            Dim MaxOrdeNo As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For i = 0 To dtTempOrder.Rows.Count - 1
                For j = 0 To dtInformation.Rows.Count - 1
                    If dtInformation.Rows(j)("ItemName") = dtTempOrder.Rows(i)("Product_Desc") Then
                        POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(j)("SalePrice"), HoldNumber, dtInformation.Rows(j)("Barcode"),
                                                                      dtInformation.Rows(j)("ItemName"), dtInformation.Rows(j)("G_ID"), dtInformation.Rows(j)("Unit_No"),
                                                                      dtInformation.Rows(j)("Quantity"),
                                                                      dtInformation.Rows(j)("Services"), dtInformation.Rows(j)("P_Cost"), dtInformation.Rows(j)("Discount"),
                                                                      dtInformation.Rows(j)("Tax"), True, dtInformation.Rows(j)("Price_Type"), dtInformation.Rows(j)("P_ID"), dtInformation.Rows(j)("NumberOfPrint"), dtInformation.Rows(j)("OldHoldNumber"), dtInformation.Rows(j)("QtyInHold"), j, dtInformation.Rows(j)("isFamilyCombo"), CustomerName, False, MaxOrdeNo, 2, WaterID, TabelSetNo)
                    End If
                Next

            Next
        End If
        ' rptTable starts as a blank ReportDocument and is later pointed at one of the typed
        ' reports.
        Dim rptTable As New ReportDocument
        ' Keeps the blank document so it can still be closed after rptTable has been reassigned.
        Dim rptTableInitial As ReportDocument = rptTable
        ' These three typed reports are reused by all three single-printer tickets. Each ticket
        ' sets its own data source on them before printing, replacing the previous ticket's table.
        Dim rpDocument As New MaintenanceCrystalReportsLabel
        Dim rpDocumentWithCustomerName As New MaintenanceCrystalReportsWithCustomerNameLabel
        Dim rpDocumentArabic As New MaintenanceCrystalReportsArabicLabel

        ' Settings are read with r_CompID and r_BranchID, not with the CompID and BranchID
        ' arguments. Index 214 holds the printer name, 212 the caption language and 210 the print
        ' switch.
        Dim GeneralObject() As String = programsettings.GetAllSettings(1, r_CompID, r_BranchID)
        Dim PrinterName As String = GeneralObject(214).ToString
        ' A value of 1 picks the plain label and captions from ChangeReports. Any other value
        ' picks the Arabic label and fixed Arabic captions. The customer-name label ignores this
        ' value for its layout but still follows it for captions.
        Dim ValueOfRDLCbaseOnLanguage As Integer = CInt(GeneralObject(212))

        ' 0 switches printing off: the temporary-table writes above are kept, the unused documents
        ' are released and the method returns. Only 1 prints. Any other value skips both branches
        ' and ends the method without printing.
        If CInt(GeneralObject(210)) = 0 Then
            CloseReportDocuments(rptTableInitial, rpDocument, rpDocumentWithCustomerName, rpDocumentArabic)
            Exit Sub
        End If
        If (CInt(GeneralObject(210)) = 1) Then
            '___________________________KitchenOrder____________________
            If dtTable.Rows.Count > 0 Then

                ' Two routing modes. The first prints one ticket per change type on the settings
                ' printer. The Else branch prints one ticket per installed kitchen printer,
                ' holding only the items routed to it.
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    ' Restaurants without a time counter get the plain or Arabic label depending
                    ' on the language setting. Every other system type gets the customer-name
                    ' label.
                    If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                        If ValueOfRDLCbaseOnLanguage = 1 Then
                            rpDocument.SetDataSource(dtTable)
                            rptTable = rpDocument
                        Else
                            rpDocumentArabic.SetDataSource(dtTable)
                            rptTable = rpDocumentArabic
                        End If
                    Else
                        rpDocumentWithCustomerName.SetDataSource(dtTable)
                        rptTable = rpDocumentWithCustomerName
                    End If
                    ' Fax is set only on the single-printer items and added-items tickets.
                    rptTable.SetParameterValue("Phone", dtCompInfo.Tables(0).Rows(0)("Comp_Phone"))
                    rptTable.SetParameterValue("Fax", ds.Tables(0).Rows(0)("Cust_Fax"))
                    rptTable.SetParameterValue("Comp_ShortName", dtCompInfo.Tables(0).Rows(0)("Comp_ShortName"))
                    ' With no customer name, Cust_Phone shows "Cash" instead of the phone from the
                    ' customer set.
                    If CustomerName = "" Then
                        rptTable.SetParameterValue("Cust_Phone", "Cash")
                    Else : rptTable.SetParameterValue("Cust_Phone", ds.Tables(0).Rows(0)("Cust_Phone"))
                    End If
                    rptTable.SetParameterValue("CustomerName", CustomerName)
                    rptTable.SetParameterValue("Comp_logo", "")
                    If ValueOfRDLCbaseOnLanguage = 1 Then
                        ' English captions are passed as they are.
                        ' Cancel is a single space rather than an empty string on new and added
                        ' tickets.
                        rptTable.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                        rptTable.SetParameterValue("Cancel", " ")
                    Else
                        rptTable.SetParameterValue("StatusOfHold", " جديد ")
                        rptTable.SetParameterValue("Cancel", " ")
                    End If
                    ' If assigning the configured name throws, the catch looks the printer up
                    ' through WMI instead.
                    Try
                        rptTable.PrintOptions.PrinterName = PrinterName
                    Catch ex As Exception
                        Try
                            ' This fallback searches for PrinterName.
                            Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterName & "%'")
                            Dim col As Management.ManagementObjectCollection = searcher.Get
                            For Each printer As Management.ManagementObject In col
                                rptTable.PrintOptions.PrinterName = printer("name")
                            Next
                        Catch exPrinter As Exception
                        End Try
                    End Try
                    ' Restaurants without a time counter take the hold name from HoldNumber and
                    ' the CustomerName argument. Otherwise the hold name, numbering short name and
                    ' customer come from the shared _R_ fields, and the CustomerName set above is
                    ' replaced by _R_CustomerName.
                    If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                        rptTable.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        rptTable.SetParameterValue("CustomerName", CustomerName)
                        rptTable.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        rptTable.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        rptTable.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        rptTable.SetParameterValue("CustomerName", _R_CustomerName)
                        rptTable.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If

                    ' Prints one collated copy of every page.
                    rptTable.PrintToPrinter(1, True, 0, 0)

                Else
                    ' The kitchen printers come from column PrinterNameTex and are visited in
                    ' table order.
                    Dim dtPrinter As DataTable
                    dtPrinter = dtGetAllPrintersInstalledOnComputer()
                    Dim dtcatOfPrinted As DataTable = New DataTable
                    For printer = 0 To dtPrinter.Rows.Count - 1
                        Dim dt As DataTable = New DataTable
                        ' Fetches only this hold's items routed to this printer, and a printer
                        ' with no rows prints nothing. Example: with two printers and items routed
                        ' only to the second, one ticket is printed.
                        dt = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderByPrinterName(dtPrinter.Rows(printer)("PrinterNameTex"), HoldNumber)
                        If dt.Rows.Count > 0 Then
                            Dim X As Integer = 0
                            ' A fresh set of report objects is built for each printer, so each
                            ' ticket owns its document and can close it right after printing.
                            Dim rptTable2 As New ReportDocument
                            Dim rpDocument2 As New MaintenanceCrystalReportsLabel
                            Dim rpDocument2WithCustomerName2 As New MaintenanceCrystalReportsWithCustomerNameLabel
                            Dim rpDocument2Arabic As New MaintenanceCrystalReportsArabicLabel
                            ' Here the template follows nR_ID. A value of -1 takes the plain or
                            ' Arabic label by language, and any other value takes the
                            ' customer-name label. The single-printer branch decides by
                            ' TypeOfSystemIsRestaurant instead.
                            If nR_ID = -1 Then
                                If ValueOfRDLCbaseOnLanguage = 1 Then
                                    rpDocument2.SetDataSource(dt)
                                    rptTable2 = rpDocument2
                                Else
                                    rpDocument2Arabic.SetDataSource(dt)
                                    rptTable2 = rpDocument2Arabic
                                End If
                            Else
                                rpDocument2WithCustomerName2.SetDataSource(dt)
                                rptTable2 = rpDocument2WithCustomerName2
                            End If
                            rptTable2.SetParameterValue("Phone", dtCompInfo.Tables(0).Rows(0)("Comp_Phone"))
                            rptTable2.SetParameterValue("Comp_ShortName", dtCompInfo.Tables(0).Rows(0)("Comp_ShortName"))
                            ' Cust_Phone is read from the customer set directly, with no "Cash"
                            ' substitution for an empty name.
                            rptTable2.SetParameterValue("Cust_Phone", ds.Tables(0).Rows(0)("Cust_Phone"))
                            rptTable2.SetParameterValue("CustomerName", CustomerName)
                            If ValueOfRDLCbaseOnLanguage = 1 Then
                                rptTable2.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                                rptTable2.SetParameterValue("Cancel", " ")
                            Else
                                rptTable2.SetParameterValue("StatusOfHold", " جديد ")
                                rptTable2.SetParameterValue("Cancel", " ")
                            End If
                            If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                                rptTable2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                rptTable2.SetParameterValue("CustomerName", CustomerName)
                                rptTable2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                rptTable2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                rptTable2.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                rptTable2.SetParameterValue("CustomerName", _R_CustomerName)
                                rptTable2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            Try
                                ' The settings printer is tried first. The kitchen printer's own
                                ' name is searched only when that assignment throws.
                                rptTable2.PrintOptions.PrinterName = PrinterName
                            Catch ex As Exception
                                Dim Found As Boolean = False
                                Try
                                    ' Search order is this kitchen printer's name, then the
                                    ' settings printer name. Found is set only inside the loop, so
                                    ' a query that matches nothing also leads to the second
                                    ' search.
                                    Dim KitchenPrinterName As String = dtPrinter.Rows(printer)("PrinterNameTex")


                                    Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & KitchenPrinterName & "%'")
                                    Dim col As Management.ManagementObjectCollection = searcher.Get
                                    For Each printerObject As Management.ManagementObject In col
                                        rptTable2.PrintOptions.PrinterName = printerObject("name")
                                        Found = True
                                    Next
                                Catch exPrinter As Exception
                                End Try
                                If Not Found Then
                                    Try
                                        Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterName & "%'")
                                        Dim col As Management.ManagementObjectCollection = searcher.Get
                                        For Each printerObject As Management.ManagementObject In col
                                            rptTable2.PrintOptions.PrinterName = printerObject("name")
                                        Next
                                    Catch exPrinter As Exception
                                    End Try
                                End If
                            End Try

                            ' Finally closes and disposes the per-printer document even when
                            ' printing throws, and the exception still reaches the caller.
                            Try
                                rptTable2.PrintToPrinter(1, True, 0, 0)
                            Finally
                                rptTable2.Close()
                                rptTable2.Dispose()
                            End Try
                            ' Forces a collection after each ticket, then frees the routed item
                            ' table before the next printer.
                            GC.Collect()
                            dt.Dispose()
                        End If
                    Next
                    dtPrinter.Dispose()
                End If
            End If



            '___________________________mod___________________
            If (dtDelete.Rows.Count > 0) Then
                ' Deletion ticket: same routing and template rules as the items ticket, with
                ' dtDelete as the data.
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                        If ValueOfRDLCbaseOnLanguage = 1 Then
                            rpDocument.SetDataSource(dtDelete)
                            rptTable = rpDocument
                        Else
                            rpDocumentArabic.SetDataSource(dtDelete)
                            rptTable = rpDocumentArabic
                        End If
                    Else
                        rpDocumentWithCustomerName.SetDataSource(dtDelete)
                        rptTable = rpDocumentWithCustomerName
                    End If
                    ' These header parameters are set here and again after the printer choice with
                    ' the same values. The later calls replace the earlier ones, so a change must
                    ' be made in both places.
                    rptTable.SetParameterValue("Phone", dtCompInfo.Tables(0).Rows(0)("Comp_Phone"))
                    rptTable.SetParameterValue("Comp_ShortName", dtCompInfo.Tables(0).Rows(0)("Comp_ShortName"))
                    rptTable.SetParameterValue("Cust_Phone", ds.Tables(0).Rows(0)("Cust_Phone"))
                    rptTable.SetParameterValue("CustomerName", CustomerName)
                    ' Set from the argument here, and replaced below by the _R_TableNumber name on
                    ' systems with a time counter.
                    rptTable.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If ValueOfRDLCbaseOnLanguage = 1 Then
                        ' English deletion captions come from the ChangeReports keys
                        ' ParamStatusOfHoldDel and ParamCancel. Only deletion tickets fill Cancel
                        ' with real text.
                        rptTable.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))
                        rptTable.SetParameterValue("Cancel", ChangeReports("ParamCancel"))
                    Else
                        rptTable.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                        rptTable.SetParameterValue("Cancel", "  الغاء الطلب  ")
                    End If
                    Try
                        rptTable.PrintOptions.PrinterName = PrinterName
                    Catch ex As Exception
                        Try
                            Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterName & "%'")
                            Dim col As Management.ManagementObjectCollection = searcher.Get
                            For Each printer As Management.ManagementObject In col
                                rptTable.PrintOptions.PrinterName = printer("name")
                            Next
                        Catch exPrinter As Exception
                        End Try
                    End Try
                    rptTable.SetParameterValue("Phone", dtCompInfo.Tables(0).Rows(0)("Comp_Phone"))
                    rptTable.SetParameterValue("Comp_ShortName", dtCompInfo.Tables(0).Rows(0)("Comp_ShortName"))
                    rptTable.SetParameterValue("Cust_Phone", ds.Tables(0).Rows(0)("Cust_Phone"))
                    rptTable.SetParameterValue("CustomerName", CustomerName)
                    If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                        rptTable.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        rptTable.SetParameterValue("CustomerName", CustomerName)
                        rptTable.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        rptTable.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        rptTable.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        rptTable.SetParameterValue("CustomerName", _R_CustomerName)
                        rptTable.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If
                    ' Prints to whichever printer the assignment or the search above left
                    ' selected.
                    rptTable.PrintToPrinter(1, True, 0, 0)
                Else
                    Dim dtPrinter As DataTable
                    dtPrinter = dtGetAllPrintersInstalledOnComputer()
                    Dim dtcatOfPrinted As DataTable = New DataTable
                    For printer = 0 To dtPrinter.Rows.Count - 1
                        Dim dt As DataTable = New DataTable
                        ' Besides the printer name and hold, this query is handed dtDelete itself.
                        dt = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderDeleteByPrinterName(dtPrinter.Rows(printer)("PrinterNameTex"), HoldNumber, dtDelete)
                        If dt.Rows.Count > 0 Then
                            Dim X As Integer = 0
                            Dim rptTable2 As New ReportDocument
                            Dim rpDocument2 As New MaintenanceCrystalReportsLabel
                            Dim rpDocument2WithCustomerName2 As New MaintenanceCrystalReportsWithCustomerNameLabel
                            Dim rpDocument2Arabic As New MaintenanceCrystalReportsArabicLabel
                            If nR_ID = -1 Then
                                If ValueOfRDLCbaseOnLanguage = 1 Then
                                    rpDocument2.SetDataSource(dt)
                                    rptTable2 = rpDocument2
                                Else
                                    rpDocument2Arabic.SetDataSource(dt)
                                    rptTable2 = rpDocument2Arabic
                                End If
                            Else
                                rpDocument2WithCustomerName2.SetDataSource(dt)
                                rptTable2 = rpDocument2WithCustomerName2
                            End If
                            rptTable2.SetParameterValue("Phone", dtCompInfo.Tables(0).Rows(0)("Comp_Phone"))
                            rptTable2.SetParameterValue("Comp_ShortName", dtCompInfo.Tables(0).Rows(0)("Comp_ShortName"))
                            rptTable2.SetParameterValue("Cust_Phone", ds.Tables(0).Rows(0)("Cust_Phone"))
                            rptTable2.SetParameterValue("CustomerName", CustomerName)
                            If ValueOfRDLCbaseOnLanguage = 1 Then
                                rptTable2.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))
                                rptTable2.SetParameterValue("Cancel", ChangeReports("ParamCancel"))
                            Else
                                rptTable2.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                rptTable2.SetParameterValue("Cancel", "  الغاء الطلب  ")
                            End If
                            If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                                rptTable2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                rptTable2.SetParameterValue("CustomerName", CustomerName)
                                rptTable2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                rptTable2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                rptTable2.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                rptTable2.SetParameterValue("CustomerName", _R_CustomerName)
                                rptTable2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            Try
                                ' In the deletion path the fallback searches only the kitchen
                                ' printer's name. No second search by the settings printer name
                                ' follows.
                                rptTable2.PrintOptions.PrinterName = PrinterName
                            Catch ex As Exception
                                Try
                                    Dim KitchenPrinterName As String = dtPrinter.Rows(printer)("PrinterNameTex")
                                    Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & KitchenPrinterName & "%'")
                                    Dim col As Management.ManagementObjectCollection = searcher.Get
                                    For Each printerObject As Management.ManagementObject In col
                                        rptTable2.PrintOptions.PrinterName = printerObject("name")
                                    Next
                                Catch exPrinter As Exception
                                End Try

                            End Try
                            ' Close and Dispose come straight after the print. If printing throws,
                            ' the exception leaves the method before they run.
                            rptTable2.PrintToPrinter(1, True, 0, 0)
                            rptTable2.Close()
                            rptTable2.Dispose()
                            GC.Collect()
                            dt.Dispose()
                        End If
                    Next
                    dtPrinter.Dispose()
                End If
            End If
            '______________Add_________________________
            If (dtTempOrder.Rows.Count > 0) Then
                ' Added-items ticket: same routing and template rules again, with dtTempOrder as
                ' the data.
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                        If ValueOfRDLCbaseOnLanguage = 1 Then
                            rpDocument.SetDataSource(dtTempOrder)
                            rptTable = rpDocument
                        Else
                            rpDocumentArabic.SetDataSource(dtTempOrder)
                            rptTable = rpDocumentArabic
                        End If
                    Else
                        rpDocumentWithCustomerName.SetDataSource(dtTempOrder)
                        rptTable = rpDocumentWithCustomerName
                    End If
                    rptTable.SetParameterValue("Phone", dtCompInfo.Tables(0).Rows(0)("Comp_Phone"))
                    rptTable.SetParameterValue("Comp_ShortName", dtCompInfo.Tables(0).Rows(0)("Comp_ShortName"))
                    rptTable.SetParameterValue("Cust_Phone", ds.Tables(0).Rows(0)("Cust_Phone"))
                    rptTable.SetParameterValue("CustomerName", CustomerName)
                    rptTable.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))

                    If ValueOfRDLCbaseOnLanguage = 1 Then
                        ' English addition captions come from the ChangeReports key
                        ' ParamStatusOfHoldAdd. Cancel stays blank, as on the items ticket.
                        rptTable.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                        rptTable.SetParameterValue("Cancel", " ")
                    Else
                        rptTable.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                        rptTable.SetParameterValue("Cancel", " ")
                    End If
                    Try
                        rptTable.PrintOptions.PrinterName = PrinterName
                    Catch ex As Exception
                        Try
                            Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterName & "%'")
                            Dim col As Management.ManagementObjectCollection = searcher.Get
                            For Each printer As Management.ManagementObject In col
                                rptTable.PrintOptions.PrinterName = printer("name")
                            Next
                        Catch exPrinter As Exception
                        End Try
                    End Try
                    ' Fax and the header parameters are set again after the printer choice, and
                    ' these later values are the ones the report keeps.
                    rptTable.SetParameterValue("Fax", ds.Tables(0).Rows(0)("Cust_Fax"))
                    rptTable.SetParameterValue("Phone", dtCompInfo.Tables(0).Rows(0)("Comp_Phone"))
                    rptTable.SetParameterValue("Comp_ShortName", dtCompInfo.Tables(0).Rows(0)("Comp_ShortName"))
                    rptTable.SetParameterValue("Cust_Phone", ds.Tables(0).Rows(0)("Cust_Phone"))
                    rptTable.SetParameterValue("CustomerName", CustomerName)
                    If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                        rptTable.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        rptTable.SetParameterValue("CustomerName", CustomerName)
                        rptTable.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        rptTable.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        rptTable.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        rptTable.SetParameterValue("CustomerName", _R_CustomerName)
                        rptTable.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If
                    ' Only this print call is wrapped. A failure while printing the single-printer
                    ' added-items ticket is passed on to the caller, as on the other tickets.
                    Try
                        rptTable.PrintToPrinter(1, True, 0, 0)
                    Catch ex As Exception
                        Throw
                    End Try
                Else
                    Dim dtPrinter As DataTable
                    dtPrinter = dtGetAllPrintersInstalledOnComputer()
                    Dim dtcatOfPrinted As DataTable = New DataTable
                    For printer = 0 To dtPrinter.Rows.Count - 1
                        Dim dt As DataTable = New DataTable
                        ' Besides the printer name and hold, this query is handed dtTempOrder
                        ' itself.
                        dt = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderAddByPrinterName(dtPrinter.Rows(printer)("PrinterNameTex"), HoldNumber, dtTempOrder)
                        If dt.Rows.Count > 0 Then
                            Dim X As Integer = 0
                            Dim rptTable2 As New ReportDocument
                            Dim rpDocument2 As New MaintenanceCrystalReportsLabel
                            Dim rpDocument2WithCustomerName2 As New MaintenanceCrystalReportsWithCustomerNameLabel
                            Dim rpDocument2Arabic As New MaintenanceCrystalReportsArabicLabel
                            If nR_ID = -1 Then
                                If ValueOfRDLCbaseOnLanguage = 1 Then
                                    rpDocument2.SetDataSource(dt)
                                    rptTable2 = rpDocument2
                                Else
                                    rpDocument2Arabic.SetDataSource(dt)
                                    rptTable2 = rpDocument2Arabic
                                End If
                            Else
                                rpDocument2WithCustomerName2.SetDataSource(dt)
                                rptTable2 = rpDocument2WithCustomerName2
                            End If
                            rptTable2.SetParameterValue("Phone", dtCompInfo.Tables(0).Rows(0)("Comp_Phone"))
                            rptTable2.SetParameterValue("Comp_ShortName", dtCompInfo.Tables(0).Rows(0)("Comp_ShortName"))
                            rptTable2.SetParameterValue("Cust_Phone", ds.Tables(0).Rows(0)("Cust_Phone"))
                            rptTable2.SetParameterValue("CustomerName", CustomerName)
                            If ValueOfRDLCbaseOnLanguage = 1 Then
                                rptTable2.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                                rptTable2.SetParameterValue("Cancel", " ")
                            Else
                                rptTable2.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                rptTable2.SetParameterValue("Cancel", " ")
                            End If
                            Try
                                ' The printer is chosen twice in this path. This first attempt
                                ' falls back to a search by the settings printer name.
                                rptTable2.PrintOptions.PrinterName = PrinterName
                            Catch ex As Exception
                                Try

                                    Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterName & "%'")
                                    Dim col As Management.ManagementObjectCollection = searcher.Get
                                    For Each printerObject As Management.ManagementObject In col
                                        rptTable2.PrintOptions.PrinterName = printerObject("name")
                                    Next
                                Catch exPrinter As Exception
                                End Try
                            End Try
                            rptTable2.SetParameterValue("Phone", dtCompInfo.Tables(0).Rows(0)("Comp_Phone"))
                            rptTable2.SetParameterValue("Comp_ShortName", dtCompInfo.Tables(0).Rows(0)("Comp_ShortName"))
                            rptTable2.SetParameterValue("Cust_Phone", ds.Tables(0).Rows(0)("Cust_Phone"))
                            rptTable2.SetParameterValue("CustomerName", CustomerName)
                            If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                                rptTable2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                rptTable2.SetParameterValue("CustomerName", CustomerName)
                                rptTable2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                rptTable2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                rptTable2.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                rptTable2.SetParameterValue("CustomerName", _R_CustomerName)
                                rptTable2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            ' The second attempt assigns the settings printer again and, if that
                            ' throws, searches by the kitchen printer's name. When the assignment
                            ' succeeds, it replaces whatever the first fallback picked.
                            Try
                                rptTable2.PrintOptions.PrinterName = PrinterName
                            Catch ex As Exception
                                Try
                                    Dim KitchenPrinterName As String = dtPrinter.Rows(printer)("PrinterNameTex")
                                    Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & KitchenPrinterName & "%'")
                                    Dim col As Management.ManagementObjectCollection = searcher.Get
                                    For Each printerObject As Management.ManagementObject In col
                                        rptTable2.PrintOptions.PrinterName = printerObject("name")
                                    Next
                                Catch exPrinter As Exception
                                End Try
                            End Try
                            ' As in the deletion path, Close and Dispose run only if the print
                            ' returns without throwing.
                            rptTable2.PrintToPrinter(1, True, 0, 0)
                            rptTable2.Close()
                            rptTable2.Dispose()
                            GC.Collect()
                            dt.Dispose()
                        End If
                    Next
                    dtPrinter.Dispose()
                End If

            End If

            ' rptTable is shared by all three single-printer sections. It and the report documents
            ' created above are released once, here, after the last ticket. The three change
            ' tables from GetTable are disposed with it.
            CloseReportDocuments(rptTableInitial, rptTable, rpDocument, rpDocumentWithCustomerName, rpDocumentArabic)
            GC.Collect()
            dtTable.Dispose()
            dtDelete.Dispose()
            dtTempOrder.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Closes and disposes each non-null document passed in, once each, in argument order. Callers
    ''' can pass the same document more than once, for example rptTable next to the typed report it
    ''' now points to.
    ''' </summary>
    Private Shared Sub CloseReportDocuments(ByVal ParamArray docs() As ReportDocument)
        For i As Integer = 0 To docs.Length - 1
            ' Array.IndexOf finds the first position holding an equal entry, so later duplicates
            ' are skipped. Example: with rptTable pointing at rpDocument, the list is {initial,
            ' rpDocument, rpDocument, ...}. At index 2, IndexOf returns 1, so rpDocument is closed
            ' only once.
            If docs(i) IsNot Nothing AndAlso Array.IndexOf(docs, docs(i)) = i Then
                docs(i).Close()
                docs(i).Dispose()
            End If
        Next
    End Sub


End Class
