' Records a hold order's lines in the temporary order tables and then prints kitchen tickets for
' the hold through Crystal Reports. GetTable fills three tables from the incoming lines: the one
' printed as the new ticket, and the ones printed under the removal and addition status texts. The
' removal and increase tables also drive follow-up temp-table writes, tagged with the hold's
' highest order number. Printing runs up to three passes in a fixed order (new, removed, added),
' each sent either to one configured printer or split across every installed printer by the items
' routed to it. Shared settings such as PrintHold, PrintHoldLanguage,
' PrintTypeOfKitchenPrinterName, TypeOfSystemIsRestaurant and nR_ID choose the path, layout and
' parameters. Report documents, once created, are closed in a Finally block.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports POSDataAccess.PrintCrystalReportDataAcces
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Management

Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' Writes the hold's lines to the temporary order tables, then prints its kitchen tickets.
    ''' dtInformation must carry every column read below (SalePrice, Barcode, ItemName, G_ID,
    ''' Unit_No, Quantity, Services, P_Cost, Discount, Tax, Price_Type, P_ID, NumberOfPrint,
    ''' OldHoldNumber, QtyInHold, isFamilyCombo). An absent column throws, and the outer Catch then
    ''' ends the method. HoldNumber keys the temp rows and, in the non-restaurant layout, the
    ''' printed hold name. LetterInTheHoldBuissnes feeds the CaptionType parameter.
    ''' </summary>
    Public Shared Sub PrintHoldCrystalReport(ByVal dtInformation As DataTable, ByVal HoldNumber As Integer, ByVal CustomerName As String, ByVal OrderNo As Integer, ByVal LetterInTheHoldBuissnes As String)

        ' Any exception not handled by an inner Try lands in the empty Catch at the end, so the
        ' caller gets no sign that a write or a print failed.
        Try

            ' A Static local is initialised only on the first call in the process; later calls
            ' keep referring to that first table, not to the current dtInformation.
            Static dtInfo As DataTable = dtInformation

            ' Reset for each removed row; it records whether any current line matched that row by
            ' name.
            Dim bFound As Boolean = False
            Dim bHoldExists As Boolean
            Dim dtForPrinting, dtDeletedHold, dtIncreasedHold As DataTable
            ' Everything below reads dtForPrinting, dtDeletedHold and dtIncreasedHold, so it
            ' relies on GetTable filling all three from dtInformation and HoldNumber. If one comes
            ' back Nothing, the first Rows access throws and the outer Catch ends the method
            ' before anything prints.
            Call GetTable(dtForPrinting, dtDeletedHold, dtIncreasedHold, dtInformation, HoldNumber, bHoldExists)

            ' The point info is fetched once here; its pointName goes to the ComputerName report
            ' parameter on every ticket that sets it.
            stPoint = clsShared.Get_PointInfo(r_BranchID)

            Dim strPointName As String = stPoint.pointName

            ' First-time write: this runs only when there are current lines and GetTable found
            ' neither removed nor increased lines. The loop index i is passed as the line's
            ' position, and the final argument is 1, against 3 for removal lines and 2 for
            ' increase lines below.
            If dtInformation.Rows.Count > 0 Then
                If dtDeletedHold.Rows.Count = 0 AndAlso dtIncreasedHold.Rows.Count = 0 Then

                    ' The hold's temp orders are deleted before the loop, so the full list is
                    ' rewritten onto an empty set for this hold rather than on top of its earlier
                    ' rows.
                    POSDataAccess.InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)
                    ' Example: three current lines give three calls with positions 0, 1 and 2,
                    ' each carrying that line's own price, quantity, cost and tax columns plus the
                    ' CustomerName argument.
                    For i As Integer = 0 To dtInformation.Rows.Count - 1
                        POSDataAccess.InvoiceDataAcces.AddNewTempSlaveTableFirstTime(dtInformation.Rows(i).Item("SalePrice"),
                                                                                 HoldNumber,
                                                                                 dtInformation.Rows(i).Item("Barcode"),
                                                                                 dtInformation.Rows(i).Item("ItemName"),
                                                                                 dtInformation.Rows(i).Item("G_ID"),
                                                                                 dtInformation.Rows(i).Item("Unit_No"),
                                                                                 dtInformation.Rows(i).Item("Quantity"),
                                                                                 dtInformation.Rows(i).Item("Services"),
                                                                                 dtInformation.Rows(i).Item("P_Cost"),
                                                                                 dtInformation.Rows(i).Item("Discount"),
                                                                                 dtInformation.Rows(i).Item("Tax"), True,
                                                                                 dtInformation.Rows(i).Item("Price_Type"),
                                                                                 dtInformation.Rows(i).Item("P_ID"),
                                                                                 dtInformation.Rows(i).Item("NumberOfPrint"),
                                                                                 dtInformation.Rows(i).Item("OldHoldNumber"),
                                                                                 dtInformation.Rows(i).Item("QtyInHold"),
                                                                                 i,
                                                                                 dtInformation.Rows(i).Item("isFamilyCombo"),
                                                                                 CustomerName, False, 1)
                    Next
                End If
            End If
            ' Removal pass: every line written here gets the final argument 3 and the same order
            ' number.
            If dtDeletedHold.Rows.Count > 0 Then
                ' GetMaxOrderNo is read once, before any removal line is written, so all of them
                ' share the value as it stood at that moment.
                Dim intMaxOrderForHold As Integer = Invoice.GetMaxOrderNo(HoldNumber)
                ' Each removed row is compared against every current line, so the work grows with
                ' the product of the two counts; 4 removed rows and 10 current lines mean 40 name
                ' comparisons.
                For i As Integer = 0 To dtDeletedHold.Rows.Count - 1
                    bFound = False
                    For j As Integer = 0 To dtInformation.Rows.Count - 1

                        ' A current line is written for a removed row when its ItemName equals the
                        ' removed row's Product_Desc. The comparison is on the text only, so two
                        ' lines with the same name both match. A line whose quantity dropped to 0
                        ' is a removed row itself, so it is written once.
                        If dtInformation.Rows(j).Item("ItemName") = dtDeletedHold.Rows(i).Item("Product_Desc") Then
                            ' The written values all come from current line j, not from the
                            ' removed row, and j is passed as the position, so the position
                            ' matches the line's index in dtInformation.
                            POSDataAccess.InvoiceDataAcces.AddNewTempSlaveTable(dtInformation.Rows(j).Item("SalePrice"),
                               HoldNumber,
                               dtInformation.Rows(j).Item("Barcode"),
                               dtInformation.Rows(j).Item("ItemName"),
                               dtInformation.Rows(j).Item("G_ID"),
                               dtInformation.Rows(j).Item("Unit_No"),
                               dtInformation.Rows(j).Item("Quantity"),
                               dtInformation.Rows(j).Item("Services"),
                               dtInformation.Rows(j).Item("P_Cost"),
                               dtInformation.Rows(j).Item("Discount"),
                               dtInformation.Rows(j).Item("Tax"), True,
                               dtInformation.Rows(j).Item("Price_Type"),
                               dtInformation.Rows(j).Item("P_ID"),
                               dtInformation.Rows(j).Item("NumberOfPrint"),
                                dtInformation.Rows(j).Item("OldHoldNumber"),
                                  dtInformation.Rows(j).Item("QtyInHold"),
                               j,
                               dtInformation.Rows(j).Item("isFamilyCombo"),
                               CustomerName, False, intMaxOrderForHold, 3)
                            ' Set on any match, so the placeholder write below is skipped for this
                            ' removed row.
                            bFound = True
                        End If
                    Next
                    ' No current line carries the removed name, so a placeholder line is built
                    ' from the removed row alone. It has zero price, barcode, unit and costs, the
                    ' row's Product_Desc as the name, its SubCategorieId as the group and its
                    ' P_Qty as the quantity. Example: a removed 'Tea' with P_Qty 2 and no 'Tea'
                    ' left in dtInformation gives one zero-priced 'Tea' line of quantity 2.
                    If bFound = False Then
                        POSDataAccess.InvoiceDataAcces.AddNewTempSlaveTable(0,
                        HoldNumber,
                        0,
                       dtDeletedHold.Rows(i).Item("Product_Desc"),
                        dtDeletedHold.Rows(i).Item("SubCategorieId"), 0,
                        dtDeletedHold.Rows(i).Item("P_Qty"),
                        0, 0, 0, 0, True, 0, 0, 0, 0, 0, 0, 0, CustomerName, False, intMaxOrderForHold, 3)

                    End If
                Next
            End If
            ' Increase pass: same shape as the removal pass, with final argument 2. The order
            ' number is read again, after the removal writes. An increased row whose name matches
            ' no current line writes nothing, since this pass has no placeholder write.
            If dtIncreasedHold.Rows.Count > 0 Then
                Dim intMaxOrderForHold As Integer = Invoice.GetMaxOrderNo(HoldNumber)
                For i As Integer = 0 To dtIncreasedHold.Rows.Count - 1


                    For j As Integer = 0 To dtInformation.Rows.Count - 1

                        ' Every current line with the increased row's ItemName is written, once
                        ' per increased row that names it.
                        If dtInformation.Rows(j).Item("ItemName") = dtIncreasedHold.Rows(i).Item("Product_Desc") Then
                            POSDataAccess.InvoiceDataAcces.AddNewTempSlaveTable(dtInformation.Rows(j).Item("SalePrice"),
                               HoldNumber,
                               dtInformation.Rows(j).Item("Barcode"),
                               dtInformation.Rows(j).Item("ItemName"),
                               dtInformation.Rows(j).Item("G_ID"),
                               dtInformation.Rows(j).Item("Unit_No"),
                               dtInformation.Rows(j).Item("Quantity"),
                               dtInformation.Rows(j).Item("Services"),
                               dtInformation.Rows(j).Item("P_Cost"),
                               dtInformation.Rows(j).Item("Discount"),
                               dtInformation.Rows(j).Item("Tax"), True,
                               dtInformation.Rows(j).Item("Price_Type"),
                               dtInformation.Rows(j).Item("P_ID"),
                               dtInformation.Rows(j).Item("NumberOfPrint"),
                               dtInformation.Rows(j).Item("OldHoldNumber"),
                               dtInformation.Rows(j).Item("QtyInHold"),
                               j,
                               dtInformation.Rows(j).Item("isFamilyCombo"),
                               CustomerName, False, intMaxOrderForHold, 2)

                        End If


                    Next

                Next
            End If

            ' rptHold starts as a plain ReportDocument and is later pointed at whichever typed
            ' report is chosen. rptHoldEmpty keeps the original object, so the Finally block can
            ' close it even after rptHold has moved on.
            Dim rptHold As New ReportDocument
            Dim rptHoldEmpty As ReportDocument = rptHold

            ' These three typed reports serve the single-printer path for all three tickets. Each
            ' pass calls SetDataSource again on the same object, replacing the previous pass's
            ' data before printing, and all three are closed in the Finally block.
            Dim HoldCrystalReports As New HoldCrystalReports
            Dim HoldCrystalReportsWithOutCustomerId As New HoldCrystalReportsWithCustomerName
            Dim HoldCrystalReportsArabic As New HoldCrystalReportsArabic
            ' The Finally below runs both on success and when the printing code throws, closing
            ' the report objects before the outer Catch swallows the error.
            Try
            ' Nothing prints unless PrintHold is 1; the temp-table writes above have already
            ' happened either way.
            If PrintHold = 1 Then

                ' The new ticket prints only when dtForPrinting has rows. The removal and addition
                ' tickets are checked separately, so an edit with only removals prints just the
                ' removal ticket.
                If dtForPrinting.Rows.Count > 0 Then

                    ' A value of 1 sends each ticket to the single PrintHoldPrinterName; any other
                    ' value splits tickets across all installed printers by the items routed to
                    ' each.
                    If 1 = PrintTypeOfKitchenPrinterName Then
                        ' In the single-printer path the layout follows TypeOfSystemIsRestaurant.
                        ' When it equals WithOutTimeCounter, the plain or Arabic hold layout is
                        ' chosen by language; any other value picks
                        ' HoldCrystalReportsWithCustomerName.
                        If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                            If PrintHoldLanguage = 1 Then
                                ' SetDataSource comes before the formula edits and parameters,
                                ' since the same object is reused by later passes and this call
                                ' replaces whatever data it held.
                                HoldCrystalReports.SetDataSource(dtForPrinting)
                                rptHold = HoldCrystalReports
                                ' Each label formula is replaced by a quoted string literal, so
                                ' the report shows the text ChangeReports returns for that key
                                ' instead of the label designed into the layout.
                                rptHold.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                rptHold.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                rptHold.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                rptHold.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                rptHold.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                            Else
                                ' The Arabic layout gets no label formulas here, so its labels
                                ' stay as designed in the report.
                                HoldCrystalReportsArabic.SetDataSource(dtForPrinting)
                                rptHold = HoldCrystalReportsArabic

                            End If
                        Else
                            ' This layout gets no lblThash override, only the four other label
                            ' formulas.
                            HoldCrystalReportsWithOutCustomerId.SetDataSource(dtForPrinting)
                            rptHold = HoldCrystalReportsWithOutCustomerId
                            rptHold.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            rptHold.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            rptHold.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            rptHold.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                        End If

                        ' On the new ticket, the status text comes from ChangeReports under
                        ' PrintHoldLanguage 1 and is a fixed Arabic text otherwise. Cancel is a
                        ' single space, so the cancel area prints blank.
                        If PrintHoldLanguage = 1 Then

                            rptHold.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                            rptHold.SetParameterValue("Cancel", " ")
                        Else
                            rptHold.SetParameterValue("StatusOfHold", " جديد ")
                            rptHold.SetParameterValue("Cancel", " ")
                        End If

                        ' The configured printer name is tried first. If the engine rejects it,
                        ' WMI lists Win32_Printer entries whose name contains it, with backslashes
                        ' and single quotes escaped for WQL, so \\srv\Kitchen is searched as
                        ' %\\\\srv\\Kitchen%. Each match is assigned in turn, so the last match
                        ' wins. With no match or a WMI error, the report keeps its previous
                        ' printer.
                        Try
                            rptHold.PrintOptions.PrinterName = PrintHoldPrinterName
                        Catch ex As Exception
                            Try
                                Dim searchPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                                Dim printerCollection As ManagementObjectCollection = searchPrinters.Get()
                                For Each printer As ManagementObject In printerCollection
                                    rptHold.PrintOptions.PrinterName = printer("name")
                                Next
                            Catch
                            End Try
                        End Try

                        Try
                            ' The non-restaurant layout gets the hold name for HoldNumber, the
                            ' CustomerName argument, CaptionType and the point name. The other
                            ' layout gets the name for _R_TableNumber and _R_CustomerName instead
                            ' of the arguments.
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                                ' The ticket shows the value GetHoldName returns for HoldNumber,
                                ' not the number itself.
                                rptHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                rptHold.SetParameterValue("CustomerName", CustomerName)
                                rptHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)


                                rptHold.SetParameterValue("ComputerName", strPointName)

                            Else
                                rptHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                rptHold.SetParameterValue("CustomerName", _R_CustomerName)

                            End If

                            ' The PrintToPrinter arguments are one copy, collated, every page. A
                            ' failure in the parameter setting or the printing is caught here, so
                            ' the removed and added tickets are still attempted.
                            rptHold.PrintToPrinter(1, True, 0, 0)
                        Catch ex As Exception
                        End Try

                    Else

                        ' Split path: one ticket per installed printer. The items come from
                        ' Get_ItemOfHoldOrderByPrinterName for that printer name and HoldNumber,
                        ' not from dtForPrinting, which only decides whether this pass runs.
                        Dim dtPrinters As DataTable = dtGetAllPrintersInstalledOnComputer()

                        Dim dtItemForFilter As New DataTable
                        For i As Integer = 0 To dtPrinters.Rows.Count - 1

                            Dim dtHoldItemsFilter As New DataTable
                            dtHoldItemsFilter = Get_ItemOfHoldOrderByPrinterName(dtPrinters.Rows(i).Item("PrinterNameTex"), HoldNumber)


                            ' A printer with no routed items gets no ticket, and no report objects
                            ' are created for it.
                            If dtHoldItemsFilter.Rows.Count > 0 Then
                                Dim rptHoldFilter As ReportDocument

                                ' Fresh report objects are created per printer and closed right
                                ' after that printer's ticket prints, so at most one set from this
                                ' loop is open at a time.
                                Dim HoldCrystalReportsFilter As New HoldCrystalReports
                                Dim HoldCrystalReportsFilterWithOutCustomerId As New HoldCrystalReportsWithCustomerName
                                Dim HoldCrystalReportsFilterArabic As New HoldCrystalReportsArabic
                                Dim counter As Integer = 0
                                ' Here nR_ID being -1 picks the layout instead of
                                ' TypeOfSystemIsRestaurant, while the parameters below still
                                ' follow TypeOfSystemIsRestaurant.
                                If nR_ID = -1 Then
                                    If PrintHoldLanguage = 1 Then
                                        HoldCrystalReportsFilter.SetDataSource(dtHoldItemsFilter)
                                        rptHoldFilter = HoldCrystalReportsFilter
                                        rptHoldFilter.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                        rptHoldFilter.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                        rptHoldFilter.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                        rptHoldFilter.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                        rptHoldFilter.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                    Else
                                        HoldCrystalReportsFilterArabic.SetDataSource(dtHoldItemsFilter)
                                        rptHoldFilter = HoldCrystalReportsFilterArabic
                                    End If
                                Else
                                    HoldCrystalReportsFilterWithOutCustomerId.SetDataSource(dtHoldItemsFilter)
                                    rptHoldFilter = HoldCrystalReportsFilterWithOutCustomerId
                                    rptHoldFilter.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    rptHoldFilter.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    rptHoldFilter.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    rptHoldFilter.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"


                                End If

                                ' Status and Cancel follow the same language rule as on the
                                ' single-printer new ticket.
                                If PrintHoldLanguage = 1 Then
                                    rptHoldFilter.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                                    rptHoldFilter.SetParameterValue("Cancel", " ")
                                Else
                                    rptHoldFilter.SetParameterValue("StatusOfHold", " جديد ")
                                    rptHoldFilter.SetParameterValue("Cancel", " ")
                                End If

                                ' Unlike the single-printer new ticket, the second branch here
                                ' also sets ShortNameOfTheNumbering and CaptionType.
                                If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                                    rptHoldFilter.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                    rptHoldFilter.SetParameterValue("CustomerName", CustomerName)
                                    rptHoldFilter.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                    rptHoldFilter.SetParameterValue("ComputerName", strPointName)
                                Else
                                    rptHoldFilter.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                    rptHoldFilter.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                    rptHoldFilter.SetParameterValue("CustomerName", _R_CustomerName)
                                    rptHoldFilter.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                                End If
                                ' Same lookup as in the single-printer path, keyed on this
                                ' printer's PrinterNameTex. Found records whether WMI returned any
                                ' match.
                                Try
                                    rptHoldFilter.PrintOptions.PrinterName = dtPrinters.Rows(i).Item("PrinterNameTex")
                                Catch ex As Exception
                                    Dim Found As Boolean = False
                                    Try
                                        Dim printerName As String = dtPrinters.Rows(i).Item("PrinterNameTex")
                                        Dim searchPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(printerName, "\", "\\"), "'", "\'") & "%'")

                                        Dim printerCollection As ManagementObjectCollection = searchPrinters.Get()

                                        For Each printer As ManagementObject In printerCollection
                                            rptHoldFilter.PrintOptions.PrinterName = printer("name")
                                            Found = True
                                        Next
                                    Catch

                                    End Try
                                    ' Only when the WMI search found nothing, or failed before its
                                    ' first match, does the ticket fall back to a printer matching
                                    ' PrintInvoicePrinterNameWithOutTDS. The removal and addition
                                    ' passes have no such second fallback.
                                    If Not Found Then
                                        Try
                                            Dim searchPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintInvoicePrinterNameWithOutTDS, "\", "\\"), "'", "\'") & "%'")

                                            Dim printerCollection As ManagementObjectCollection = searchPrinters.Get()

                                            For Each printer As ManagementObject In printerCollection
                                                rptHoldFilter.PrintOptions.PrinterName = printer("name")
                                            Next
                                        Catch
                                        End Try
                                    End If
                                End Try


                                ' This print has no Try of its own, so a failure here skips the
                                ' remaining printers and the removal and addition tickets, going
                                ' straight to the Finally and the outer Catch.
                                rptHoldFilter.PrintToPrinter(1, True, 0, 0)
                                ' CloseReportDocuments receives all three per-printer objects plus
                                ' rptHoldFilter, which is one of them. The forced collection and
                                ' the table disposal follow each printer's ticket.
                                CloseReportDocuments(HoldCrystalReportsFilter, HoldCrystalReportsFilterWithOutCustomerId, HoldCrystalReportsFilterArabic, rptHoldFilter)
                                System.GC.Collect()
                                dtHoldItemsFilter.Dispose()
                            End If

                        Next
                        ' Only the printer list is disposed here; dtForPrinting is disposed in the
                        ' cleanup at the end of the PrintHold block.
                        dtPrinters.Dispose()

                    End If

                End If
                ' Removal ticket: printed from dtDeletedHold after the new ticket, reusing the
                ' same three typed reports through SetDataSource.
                If dtDeletedHold.Rows.Count > 0 Then
                    If 1 = PrintTypeOfKitchenPrinterName Then
                        If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                            If PrintHoldLanguage = 1 Then
                                HoldCrystalReports.SetDataSource(dtDeletedHold)
                                rptHold = HoldCrystalReports
                                rptHold.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                rptHold.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                rptHold.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                rptHold.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                rptHold.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                            Else
                                HoldCrystalReportsArabic.SetDataSource(dtDeletedHold)
                                rptHold = HoldCrystalReportsArabic

                            End If
                        Else
                            HoldCrystalReportsWithOutCustomerId.SetDataSource(dtDeletedHold)
                            rptHold = HoldCrystalReportsWithOutCustomerId
                            rptHold.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            rptHold.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            rptHold.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            rptHold.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                        End If

                        ' The removal ticket fills both parameters: the status from
                        ' ParamStatusOfHoldDel and the cancel text from ParamCancel, or fixed
                        ' Arabic texts for the other language.
                        If PrintHoldLanguage = 1 Then
                            rptHold.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))

                            rptHold.SetParameterValue("Cancel", ChangeReports("ParamCancel"))
                        Else
                            rptHold.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                            rptHold.SetParameterValue("Cancel", "  الغاء الطلب  ")
                        End If

                        ' ComputerName is set in both branches here, but CaptionType is not set on
                        ' the single-printer removal ticket.
                        If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                            rptHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                            rptHold.SetParameterValue("CustomerName", CustomerName)
                            rptHold.SetParameterValue("ComputerName", strPointName)
                        Else
                            rptHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                            rptHold.SetParameterValue("CustomerName", _R_CustomerName)
                            rptHold.SetParameterValue("ComputerName", strPointName)
                        End If

                        ' Same lookup of PrintHoldPrinterName as for the new ticket.
                        Try
                            rptHold.PrintOptions.PrinterName = PrintHoldPrinterName
                        Catch ex As Exception
                            Try
                                Dim searchPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                                Dim printerCollection As ManagementObjectCollection = searchPrinters.Get()
                                For Each printer As ManagementObject In printerCollection
                                    rptHold.PrintOptions.PrinterName = printer("name")
                                Next
                            Catch
                            End Try
                        End Try

                        ' This print has no Try around it, so a failure skips the addition ticket
                        ' and the cleanup below; the Finally still closes the report objects.
                        rptHold.PrintToPrinter(1, True, 0, 0)
                    Else


                        ' Per-printer removal tickets: Get_ItemOfHoldOrderDeleteByPrinterName
                        ' receives dtDeletedHold along with the printer name and HoldNumber.
                        Dim dtPrinters As DataTable = dtGetAllPrintersInstalledOnComputer()

                        Dim dtItemForFilter As New DataTable
                        For i As Integer = 0 To dtPrinters.Rows.Count - 1

                            Dim dtHoldItemsFilter As New DataTable
                            dtHoldItemsFilter = Get_ItemOfHoldOrderDeleteByPrinterName(dtPrinters.Rows(i).Item("PrinterNameTex"), HoldNumber, dtDeletedHold)


                            If dtHoldItemsFilter.Rows.Count > 0 Then
                                Dim rptHoldFilter As ReportDocument

                                Dim HoldCrystalReportsFilter As New HoldCrystalReports
                                Dim HoldCrystalReportsFilterArabic As New HoldCrystalReportsArabic
                                Dim HoldCrystalReportsFilterWithOutCustomerId As New HoldCrystalReportsWithCustomerName
                                Dim counter As Integer = 0

                                ' As in the new-ticket split, nR_ID picks the layout and
                                ' TypeOfSystemIsRestaurant picks the parameters.
                                If nR_ID = -1 Then
                                    If PrintHoldLanguage = 1 Then
                                        HoldCrystalReportsFilter.SetDataSource(dtHoldItemsFilter)
                                        rptHoldFilter = HoldCrystalReportsFilter
                                        rptHoldFilter.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                        rptHoldFilter.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                        rptHoldFilter.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                        rptHoldFilter.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                        rptHoldFilter.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                    Else
                                        HoldCrystalReportsFilterArabic.SetDataSource(dtHoldItemsFilter)
                                        rptHoldFilter = HoldCrystalReportsFilterArabic
                                    End If
                                Else
                                    HoldCrystalReportsFilterWithOutCustomerId.SetDataSource(dtHoldItemsFilter)
                                    rptHoldFilter = HoldCrystalReportsFilterWithOutCustomerId
                                    rptHoldFilter.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    rptHoldFilter.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    rptHoldFilter.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    rptHoldFilter.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                End If


                                If PrintHoldLanguage = 1 Then
                                    rptHoldFilter.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))

                                    rptHoldFilter.SetParameterValue("Cancel", ChangeReports("ParamCancel"))
                                Else
                                    rptHoldFilter.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                    rptHoldFilter.SetParameterValue("Cancel", "  الغاء الطلب  ")
                                End If

                                ' The split removal ticket sets CaptionType and, in the second
                                ' branch, ShortNameOfTheNumbering; the single-printer removal
                                ' ticket sets neither.
                                If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                                    rptHoldFilter.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                    rptHoldFilter.SetParameterValue("CustomerName", CustomerName)
                                    rptHoldFilter.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                    rptHoldFilter.SetParameterValue("ComputerName", strPointName)

                                Else
                                    rptHoldFilter.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                    rptHoldFilter.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                    rptHoldFilter.SetParameterValue("CustomerName", _R_CustomerName)
                                    rptHoldFilter.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)


                                End If
                                ' There is only one fallback here: if neither the direct name nor
                                ' any WMI match is set, the report prints to whatever printer it
                                ' already had.
                                Try
                                    rptHoldFilter.PrintOptions.PrinterName = dtPrinters.Rows(i).Item("PrinterNameTex")
                                Catch ex As Exception
                                    Try
                                        Dim printerName As String = dtPrinters.Rows(i).Item("PrinterNameTex")
                                        Dim searchPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(printerName, "\", "\\"), "'", "\'") & "%'")

                                        Dim printerCollection As ManagementObjectCollection = searchPrinters.Get()

                                        For Each printer As ManagementObject In printerCollection
                                            rptHoldFilter.PrintOptions.PrinterName = printer("name")
                                        Next
                                    Catch

                                    End Try
                                End Try

                                rptHoldFilter.PrintToPrinter(1, True, 0, 0)
                                ' The argument order differs from the other passes, but the same
                                ' three objects and rptHoldFilter are closed.
                                CloseReportDocuments(HoldCrystalReportsFilter, HoldCrystalReportsFilterArabic, HoldCrystalReportsFilterWithOutCustomerId, rptHoldFilter)
                                System.GC.Collect()
                                dtHoldItemsFilter.Dispose()
                            End If

                        Next
                        dtPrinters.Dispose()

                    End If

                End If

                ' Addition ticket: printed last, from dtIncreasedHold, with the status from
                ' ParamStatusOfHoldAdd or a fixed Arabic text, and a blank Cancel.
                If dtIncreasedHold.Rows.Count > 0 Then
                    If 1 = PrintTypeOfKitchenPrinterName Then
                        If TypeOfSystemIsRestaurant = WithOutTimeCounter Then


                            If PrintHoldLanguage = 1 Then
                                HoldCrystalReports.SetDataSource(dtIncreasedHold)
                                rptHold = HoldCrystalReports
                                rptHold.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                rptHold.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                rptHold.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                rptHold.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                rptHold.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                            Else
                                HoldCrystalReportsArabic.SetDataSource(dtIncreasedHold)
                                rptHold = HoldCrystalReportsArabic
                            End If
                        Else
                            HoldCrystalReportsWithOutCustomerId.SetDataSource(dtIncreasedHold)
                            rptHold = HoldCrystalReportsWithOutCustomerId
                            rptHold.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            rptHold.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            rptHold.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            rptHold.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                        End If

                        ' HoldNumber is set here and set again below, after the printer is chosen.
                        ' The later value is the one printed, which for the other layout is the
                        ' name for _R_TableNumber.
                        rptHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        If PrintHoldLanguage = 1 Then

                            rptHold.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                            rptHold.SetParameterValue("Cancel", " ")
                        Else
                            rptHold.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                            rptHold.SetParameterValue("Cancel", " ")
                        End If
                        Try
                            rptHold.PrintOptions.PrinterName = PrintHoldPrinterName
                        Catch ex As Exception
                            Try
                                Dim searchPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                                Dim printerCollection As ManagementObjectCollection = searchPrinters.Get()
                                For Each printer As ManagementObject In printerCollection
                                    rptHold.PrintOptions.PrinterName = printer("name")
                                Next
                            Catch
                            End Try
                        End Try
                        ' The single-printer addition ticket gets no CaptionType, as with the
                        ' removal ticket.
                        If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                            rptHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                            rptHold.SetParameterValue("CustomerName", CustomerName)
                            rptHold.SetParameterValue("ComputerName", strPointName)
                        Else
                            rptHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                            rptHold.SetParameterValue("CustomerName", _R_CustomerName)
                            rptHold.SetParameterValue("ComputerName", strPointName)

                        End If

                        rptHold.PrintToPrinter(1, True, 0, 0)
                    Else

                        ' Per-printer addition tickets take their items from
                        ' Get_ItemOfHoldOrderAddByPrinterName for this printer, HoldNumber and
                        ' dtIncreasedHold.
                        Dim dtPrinters As DataTable = dtGetAllPrintersInstalledOnComputer()

                        Dim dtItemForFilter As New DataTable
                        For i As Integer = 0 To dtPrinters.Rows.Count - 1

                            Dim dtHoldItemsFilter As New DataTable
                            dtHoldItemsFilter = Get_ItemOfHoldOrderAddByPrinterName(dtPrinters.Rows(i).Item("PrinterNameTex"), HoldNumber, dtIncreasedHold)


                            If dtHoldItemsFilter.Rows.Count > 0 Then
                                Dim rptHoldFilter As ReportDocument

                                Dim HoldCrystalReportsFilter As New HoldCrystalReports
                                Dim HoldCrystalReportsFilterWithOutCustomerId As New HoldCrystalReportsWithCustomerName
                                Dim HoldCrystalReportsFilterArabic As New HoldCrystalReportsArabic
                                Dim counter As Integer = 0

                                If nR_ID = -1 Then
                                    If PrintHoldLanguage = 1 Then
                                        HoldCrystalReportsFilter.SetDataSource(dtHoldItemsFilter)
                                        rptHoldFilter = HoldCrystalReportsFilter
                                        rptHoldFilter.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                        rptHoldFilter.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                        rptHoldFilter.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                        rptHoldFilter.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                        rptHoldFilter.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                    Else
                                        HoldCrystalReportsFilterArabic.SetDataSource(dtHoldItemsFilter)
                                        rptHoldFilter = HoldCrystalReportsFilterArabic
                                    End If
                                Else
                                    HoldCrystalReportsFilterWithOutCustomerId.SetDataSource(dtHoldItemsFilter)
                                    rptHoldFilter = HoldCrystalReportsFilterWithOutCustomerId
                                    rptHoldFilter.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    rptHoldFilter.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    rptHoldFilter.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    rptHoldFilter.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                End If

                                If PrintHoldLanguage = 1 Then
                                    rptHoldFilter.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                                    rptHoldFilter.SetParameterValue("Cancel", " ")
                                Else
                                    rptHoldFilter.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                    rptHoldFilter.SetParameterValue("Cancel", " ")
                                End If

                                ' The printer is first set to PrintHoldPrinterName and then, in
                                ' the next Try, to this printer's own name. The second assignment
                                ' wins when it works, so PrintHoldPrinterName (or its WMI match)
                                ' is used only if the per-printer name is rejected and WMI finds
                                ' nothing for it.
                                Try
                                    rptHoldFilter.PrintOptions.PrinterName = PrintHoldPrinterName
                                Catch ex As Exception
                                    Try
                                        Dim searchPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                                        Dim printerCollection As ManagementObjectCollection = searchPrinters.Get()
                                        For Each printer As ManagementObject In printerCollection
                                            rptHoldFilter.PrintOptions.PrinterName = printer("name")
                                        Next
                                    Catch
                                    End Try
                                End Try
                                If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                                    rptHoldFilter.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                    rptHoldFilter.SetParameterValue("CustomerName", CustomerName)
                                    rptHoldFilter.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                    rptHoldFilter.SetParameterValue("ComputerName", strPointName)

                                Else

                                    rptHoldFilter.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                    rptHoldFilter.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                    rptHoldFilter.SetParameterValue("CustomerName", _R_CustomerName)
                                    rptHoldFilter.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                                End If
                                Try
                                    rptHoldFilter.PrintOptions.PrinterName = dtPrinters.Rows(i).Item("PrinterNameTex")
                                Catch ex As Exception
                                    Try
                                        Dim printerName As String = dtPrinters.Rows(i).Item("PrinterNameTex")
                                        Dim searchPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(printerName, "\", "\\"), "'", "\'") & "%'")

                                        Dim printerCollection As ManagementObjectCollection = searchPrinters.Get()

                                        For Each printer As ManagementObject In printerCollection

                                            rptHoldFilter.PrintOptions.PrinterName = printer("name")

                                        Next


                                    Catch

                                    End Try
                                End Try

                                ' As in the new-ticket pass, a print failure here ends the loop
                                ' and the method.
                                rptHoldFilter.PrintToPrinter(1, True, 0, 0)
                                CloseReportDocuments(HoldCrystalReportsFilter, HoldCrystalReportsFilterWithOutCustomerId, HoldCrystalReportsFilterArabic, rptHoldFilter)
                                System.GC.Collect()
                                dtHoldItemsFilter.Dispose()
                            End If

                        Next
                        dtPrinters.Dispose()

                    End If

                End If
                ' This cleanup runs only when PrintHold is 1 and no earlier step has thrown.
                ' Otherwise the three tables are not disposed in this method.
                rptHold.Close()
                ' rptHold points at whichever typed report printed last. If only the split path
                ' ran, it is still the initial empty document, and the Finally closes all four
                ' again.
                rptHold.Dispose()
                System.GC.Collect()
                ' The three tables from GetTable are disposed only here; dtInformation is not
                ' disposed by this method.
                dtForPrinting.Dispose()
                dtDeletedHold.Dispose()
                dtIncreasedHold.Dispose()

            End If
            Finally
                ' Runs whatever happened above, including when PrintHold is not 1. rptHoldEmpty is
                ' the original ReportDocument from the start, and the three typed reports are the
                ' ones the single-printer path reused.
                CloseReportDocuments(rptHoldEmpty, HoldCrystalReports, HoldCrystalReportsWithOutCustomerId, HoldCrystalReportsArabic)
            End Try
        Catch ex As Exception

        End Try


    End Sub

End Class
