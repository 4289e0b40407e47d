Imports System.Drawing.Printing
Imports POSDataAccess
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class PrintCrystalReport
    ''' <summary>
    ''' Saves the hold's current lines into temp order tables and then, when PrintHold is 1, prints
    ''' up to three kitchen tickets: new items from dtAddHeader, removed items from dtDeleteHeader
    ''' and added items from dtEditHeader. PrintTypeOfKitchenPrinterName decides whether each ticket
    ''' goes whole to one hold printer or is split across the installed printers. The temp-table
    ''' writes come first and happen whether or not anything prints. The Finally block at the end
    ''' disposes the header tables and the shared templates.
    ''' </summary>
    Public Shared Sub PrintDCrystalReport(ByVal dtInformation As DataTable, ByVal HoldNumber As Integer, ByVal CustomerName As String, ByVal OrderNo As Integer, ByVal LetterInTheHoldBuissnes As String _
                      , ByVal Cphone As String, ByVal Cphone2 As String, ByVal Dadress As String, ByVal Ddate As Date, ByVal Dtime As Date, ByVal Dinssuer As String, ByVal Dnote As String)

        ' GetTable fills this table from dtInformation. It is only ever printed, as the new-items
        ' ticket; the temp-table writes below read dtInformation and the other two header tables
        ' instead.
        Dim dtAddHeader As DataTable
        ' Header rows of items removed from the hold. Each row's Product_Desc is matched against
        ' dtInformation's ItemName. On the per-printer path the whole table is passed to the data
        ' layer so it can pick out each printer's share.
        Dim dtDeleteHeader As DataTable
        ' Header rows of items added to an existing hold. They are matched by Product_Desc in the
        ' same way as the removed headers, but saved with tag 2 and printed as the third ticket.
        Dim dtEditHeader As DataTable
        Dim rptName As String
        ' A Static local is initialised only on the first call, so dtHT keeps the table from that
        ' first call across all later calls.
        Static dtHT As DataTable = dtInformation
        ' Only the single-printer path uses this variable. Each ticket points it at one of the
        ' three shared templates, and whatever it points to last is closed and disposed in the
        ' Finally block.
        Dim rptDocument As ReportDocument
        ' GetTable must assign all three header tables. They are declared without New, and every
        ' branch below reads Rows.Count on each one with no null check.
        GetTable(dtAddHeader, dtDeleteHeader, dtEditHeader, dtInformation, HoldNumber, False)


        ' dtInformation must not be Nothing, because Rows.Count is read on it here and in every
        ' matching loop below. With zero rows the temp order is neither cleared nor rebuilt, and
        ' every removed header falls through to the zero-valued row further down.
        If dtInformation.Rows.Count > 0 Then
            ' The temp order is rebuilt from scratch only when nothing was removed or edited.
            ' Otherwise the lines already saved for this hold stay, and only changed lines are
            ' appended below.
            If dtDeleteHeader.Rows.Count = 0 AndAlso dtEditHeader.Rows.Count = 0 Then
                ' Clearing first means a reprint of the same hold does not save its lines twice.
                POSDataAccess.InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)
                ' For example, a hold with three current lines and nothing removed or edited is
                ' saved as three rows tagged 1, at positions 0, 1 and 2, after the delete call
                ' above has cleared the hold's earlier temp rows.
                For J As Integer = 0 To dtInformation.Rows.Count - 1
                    ' J is passed as the line's position. The last argument tags the row kind: 1
                    ' here, 3 for removed lines and 2 for added lines below.
                    POSDataAccess.InvoiceDataAcces.AddNewTempDSlaveTableFirstTime(dtInformation.Rows(J).Item("SalePrice"), HoldNumber, dtInformation.Rows(J).Item("Barcode"), dtInformation.Rows(J).Item("ItemName"), dtInformation.Rows(J).Item("G_ID"), dtInformation.Rows(J).Item("Unit_No"), dtInformation.Rows(J).Item("Quantity"), dtInformation.Rows(J).Item("Services"), dtInformation.Rows(J).Item("P_Cost"), dtInformation.Rows(J).Item("Discount"), dtInformation.Rows(J).Item("Tax"), True, dtInformation.Rows(J).Item("Price_Type"), dtInformation.Rows(J).Item("P_ID"), dtInformation.Rows(J).Item("NumberOfPrint"), dtInformation.Rows(J).Item("OldHoldNumber"), dtInformation.Rows(J).Item("QtyInHold"), J, dtInformation.Rows(J).Item("isFamilyCombo"), CustomerName, False, 1)
                Next
            End If
        End If
        ' The rebuild above runs only when both this table and dtEditHeader are empty. So in one
        ' call the temp order is either rebuilt with tag 1, or appended to with tag 3, tag 2 or
        ' both, and never rebuilt and appended together.
        If dtDeleteHeader.Rows.Count > 0 Then
            ' The order number is read once, before the loop, so every removed line saved in this
            ' call shares the same MaxOrderNoHold.
            Dim MaxOrderNoHold As Integer = Invoice.GetMaxDOrderNo(HoldNumber)
            ' Each removed header row is handled on its own. Two header rows with the same
            ' Product_Desc therefore save the matching current lines twice.
            For i As Integer = 0 To dtDeleteHeader.Rows.Count - 1
                ' Reset for every header row, so a match found for one removed item does not
                ' suppress the zero-valued fallback for the next one.
                Dim record_found As Boolean = False
                ' The scan does not stop at the first match. Two current lines with the same name
                ' give two saved rows for a single removed item.
                For j As Integer = 0 To dtInformation.Rows.Count - 1
                    ' A line is saved once per header row whose Product_Desc equals its ItemName.
                    If dtInformation.Rows(j).Item("ItemName") = dtDeleteHeader.Rows(i).Item("Product_Desc") Then
                        ' The arguments are the same as in the first-time save, with
                        ' MaxOrderNoHold inserted before the tag. The removed item is therefore
                        ' saved with the current line's values, including its present Quantity and
                        ' its position j.
                        POSDataAccess.InvoiceDataAcces.AddNewDTempSlaveTable(dtInformation.Rows(j).Item("SalePrice"), HoldNumber, dtInformation.Rows(j).Item("Barcode"), dtInformation.Rows(j).Item("ItemName"), dtInformation.Rows(j).Item("G_ID"), dtInformation.Rows(j).Item("Unit_No"), dtInformation.Rows(j).Item("Quantity"), dtInformation.Rows(j).Item("Services"), dtInformation.Rows(j).Item("P_Cost"), dtInformation.Rows(j).Item("Discount"), dtInformation.Rows(j).Item("Tax"), True, dtInformation.Rows(j).Item("Price_Type"), dtInformation.Rows(j).Item("P_ID"), dtInformation.Rows(j).Item("NumberOfPrint"), dtInformation.Rows(j).Item("OldHoldNumber"), dtInformation.Rows(j).Item("QtyInHold"), j, dtInformation.Rows(j).Item("isFamilyCombo"), CustomerName, False, MaxOrderNoHold, 3)
                        ' Marks that at least one line was saved for this header row, which skips
                        ' the fallback below.
                        record_found = True
                    End If
                Next
                ' When no current line matches a removed item, a row of zeros is saved instead. It
                ' carries only the header's name, SubCategorieId and P_Qty, so the removed ticket
                ' can still list an item that is no longer in the order.
                If record_found = False Then
                    ' The argument order follows the call above. SubCategorieId takes the place of
                    ' G_ID, P_Qty takes the place of Quantity, and the position argument is 0.
                    POSDataAccess.InvoiceDataAcces.AddNewDTempSlaveTable(0, HoldNumber, 0, dtDeleteHeader.Rows(i).Item("Product_Desc"), dtDeleteHeader.Rows(i).Item("SubCategorieId"), 0, dtDeleteHeader.Rows(i).Item("P_Qty"), 0, 0, 0, 0, True, 0, 0, 0, 0, 0, 0, 0, CustomerName, False, MaxOrderNoHold, 3)
                End If
            Next
        End If

        If dtEditHeader.Rows.Count > 0 Then
            ' Read once for the same reason as for removed lines: all added lines from this call
            ' share one order number.
            Dim MaxOrderNoHold As Integer = Invoice.GetMaxDOrderNo(HoldNumber)
            ' The outer loop runs over added headers and the inner one over current lines. For
            ' example, 3 added headers against 20 lines means 60 name comparisons.
            For i As Integer = 0 To dtEditHeader.Rows.Count - 1
                For j As Integer = 0 To dtInformation.Rows.Count - 1
                    ' Matching is by item name only. An edited item with no current line of that
                    ' name saves nothing, and several lines with the same name are each saved.
                    If dtInformation.Rows(j).Item("ItemName") = dtEditHeader.Rows(i).Item("Product_Desc") Then
                        ' The only difference from the removed-line save is the tag, 2 instead of
                        ' 3. Both kinds are stored under the same HoldNumber and MaxOrderNoHold
                        ' pattern.
                        POSDataAccess.InvoiceDataAcces.AddNewDTempSlaveTable(dtInformation.Rows(j).Item("SalePrice"), HoldNumber, dtInformation.Rows(j).Item("Barcode"), dtInformation.Rows(j).Item("ItemName"), dtInformation.Rows(j).Item("G_ID"), dtInformation.Rows(j).Item("Unit_No"), dtInformation.Rows(j).Item("Quantity"), dtInformation.Rows(j).Item("Services"), dtInformation.Rows(j).Item("P_Cost"), dtInformation.Rows(j).Item("Discount"), dtInformation.Rows(j).Item("Tax"), True, dtInformation.Rows(j).Item("Price_Type"), dtInformation.Rows(j).Item("P_ID"), dtInformation.Rows(j).Item("NumberOfPrint"), dtInformation.Rows(j).Item("OldHoldNumber"), dtInformation.Rows(j).Item("QtyInHold"), j, dtInformation.Rows(j).Item("isFamilyCombo"), CustomerName, False, MaxOrderNoHold, 2)
                    End If
                Next
            Next
        End If

        ' A bare document is created first so that the Close and Dispose at the end always have an
        ' object. This holds even when only the per-printer branches ran and nothing was assigned
        ' to rptDocument.
        rptDocument = New ReportDocument
        ' These three templates are shared by the new, removed and added tickets in this call.
        ' Each SetDataSource replaces the previous ticket's rows on the same object.
        Dim rptDeliveryCrystalReports As DeliveryCrystalReports = New DeliveryCrystalReports
        ' Customer-name template. On the single-printer path it is used when
        ' TypeOfSystemIsRestaurant is not WithOutTimeCounter, and it is paired there with the
        ' branch that sets ShortNameOfTheNumbering.
        Dim rptDeliveryCrystalReportsWithCustomerName As DeliveryCrystalReportsWithCustomerName = New DeliveryCrystalReportsWithCustomerName
        ' Arabic template, used on the plain path when PrintHoldLanguage is anything but 1. Its
        ' StatusOfHold and Cancel values are fixed Arabic text rather than ChangeReports lookups.
        Dim rptDeliveryCrystalReportsArabic As DeliveryCrystalReportsArabic = New DeliveryCrystalReportsArabic
        ' Nothing prints unless PrintHold is 1, but the temp tables above are written either way.
        ' The header tables, templates and rptDocument are closed and disposed after this block.
        Try
        ' The surrounding Try has no Catch. A failure in any SetDataSource, SetParameterValue or
        ' PrintToPrinter call stops printing, runs the Finally cleanup and passes the exception to
        ' the caller. Any tickets that come later in the order are then not printed.
        If PrintHold = 1 Then
            ' The new-items ticket prints only when GetTable returned add-header rows. With none,
            ' control goes straight to the removed-items and added-items tickets.
            If dtAddHeader.Rows.Count > 0 Then
                ' A value of 1 sends the whole ticket to PrintHoldPrinterName. Any other value
                ' prints one ticket per installed printer, holding only the items assigned to that
                ' printer.
                If 1 = PrintTypeOfKitchenPrinterName Then
                    ' With WithOutTimeCounter, the plain English or Arabic template is used.
                    ' Otherwise the customer-name template is used, which also takes
                    ' ShortNameOfTheNumbering.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                        If PrintHoldLanguage = 1 Then

                            rptDeliveryCrystalReports.SetDataSource(dtAddHeader)
                            ' After this assignment rptDocument and rptDeliveryCrystalReports are
                            ' the same object. The IsNot checks in the Finally block rely on that
                            ' to avoid disposing it twice.
                            rptDocument = rptDeliveryCrystalReports
                            ' Formula text is parsed as a Crystal formula, so the label is wrapped
                            ' in single quotes to make it a string literal. A label text of Qty
                            ' becomes 'Qty'. A single quote inside the label text would end the
                            ' literal early.
                            rptDocument.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                            rptDocument.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            rptDocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            rptDocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            rptDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        Else
                            rptDeliveryCrystalReportsArabic.SetDataSource(dtAddHeader)
                            rptDocument = rptDeliveryCrystalReportsArabic
                            rptDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                        End If
                    Else
                        ' The customer-name template does not get lblThash. The other four labels
                        ' are set the same way as in the English branch.
                        rptDeliveryCrystalReportsWithCustomerName.SetDataSource(dtAddHeader)
                        rptDocument = rptDeliveryCrystalReportsWithCustomerName
                        rptDocument.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        rptDocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        rptDocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        rptDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                    End If

                    ' Language is checked again here, separately from the template choice above.
                    ' On the customer-name path the status text therefore still follows
                    ' PrintHoldLanguage.
                    If PrintHoldLanguage = 1 Then
                        ' StatusOfHold names the kind of ticket. The ChangeReports keys are
                        ' ParamStatusOfHold for new items, ParamStatusOfHoldDel for removed items
                        ' and ParamStatusOfHoldAdd for added items.
                        rptDocument.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                        ' Every parameter the template declares needs a value before printing, so
                        ' Cancel gets a single space on tickets that show no cancel line.
                        rptDocument.SetParameterValue("Cancel", " ")
                    Else
                        ' The Arabic branch uses fixed text here instead of ChangeReports.
                        rptDocument.SetParameterValue("StatusOfHold", " جديد ")
                        rptDocument.SetParameterValue("Cancel", " ")
                    End If

                    ' Setting PrinterName throws when the name is not an installed printer, so the
                    ' catch falls back to a partial-name WMI search. If that also fails, the error
                    ' is swallowed and the ticket prints on whatever printer the document already
                    ' had.
                    Try
                        ' PrintHoldPrinterName receives every single-printer ticket: new, removed
                        ' and added.
                        rptDocument.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            ' These three locals are scoped to the catch. Each fallback below
                            ' declares its own copies in the same way.
                            Dim pr As System.Management.ManagementObject
                            Dim prs As System.Management.ManagementObjectCollection
                            Dim prq As System.Management.ManagementObjectSearcher
                            ' WQL string literals need backslashes doubled and quotes escaped. For
                            ' example, \\srv\Kitchen becomes \\\\srv\\Kitchen. The % and _
                            ' characters are still LIKE wildcards, so a name can match more than
                            ' one printer.
                            prq = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                            ' Get runs the query. Enumerating the result yields each printer whose
                            ' name contains the configured name as a substring.
                            prs = prq.Get()
                            ' Each match overwrites the one before, so the last printer returned
                            ' wins. An empty result leaves the printer that was already set on the
                            ' document.
                            For Each pr In prs
                                ' The full name reported by WMI replaces the configured name that
                                ' the report engine rejected.
                                rptDocument.PrintOptions.PrinterName = pr("name")
                            Next
                        Catch ex2 As Exception

                        End Try
                    End Try
                    ' Without the time counter, the ticket shows the HoldNumber and CustomerName
                    ' passed in. Otherwise it shows _R_TableNumber and _R_CustomerName, and the
                    ' passed values are not printed.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        ' The printed HoldNumber is whatever GetDName returns for the passed hold,
                        ' not the raw integer.
                        rptDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetDName(HoldNumber))
                        rptDocument.SetParameterValue("CustomerName", CustomerName)
                        rptDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        rptDocument.SetParameterValue("CustomerPhone", Cphone)
                        rptDocument.SetParameterValue("CustomerAdress", Dadress)
                    Else
                        ' In this branch the label comes from _R_TableNumber, and
                        ' _R_ShortNameOfTheNumbering and _R_CustomerName supply the other fields.
                        ' These shared values must already be set when this method is called,
                        ' because the passed HoldNumber and CustomerName are not used here.
                        rptDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetDName(_R_TableNumber))
                        rptDocument.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        rptDocument.SetParameterValue("CustomerName", _R_CustomerName)
                        rptDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        rptDocument.SetParameterValue("CustomerPhone", Cphone)
                        rptDocument.SetParameterValue("CustomerAdress", Dadress)
                    End If
                    ' The arguments are one copy, collated, every page.
                    rptDocument.PrintToPrinter(1, True, 0, 0)
                Else

                    ' Each row of this table gives a printer name in PrinterNameTex. Printers that
                    ' have no items for this hold are skipped, so they get no ticket.
                    Dim dtSetting As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtprinterName As New DataTable
                    ' Rows are visited in the order dtGetAllPrintersInstalledOnComputer returns
                    ' them, and that is the order the tickets print in. An empty table prints no
                    ' new-items ticket at all.
                    For i As Integer = 0 To dtSetting.Rows.Count - 1
                        Dim dt1 As DataTable = New DataTable
                        ' The query returns only the items of this hold assigned to this printer.
                        ' That filter is what splits one order across kitchen stations.
                        dt1 = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderByPrinterName(dtSetting.Rows(i).Item("PrinterNameTex"), HoldNumber)
                        If dt1.Rows.Count > 0 Then
                            Dim copyPrinting As Integer = 0
                            ' Fresh template objects are made for each printer so that one
                            ' printer's rows and parameters never carry over to the next.
                            Dim rptPrinterDocument As ReportDocument = Nothing
                            Dim rptPrinterDelivery As DeliveryCrystalReports = New DeliveryCrystalReports
                            Dim rptPrinterDeliveryArabic As DeliveryCrystalReportsArabic = New DeliveryCrystalReportsArabic
                            Dim rptPrinterDeliveryWithCustomerName As DeliveryCrystalReportsWithCustomerName = New DeliveryCrystalReportsWithCustomerName
                            ' In the per-printer path, the template is chosen by nR_ID = -1, while
                            ' the parameters set further down follow TypeOfSystemIsRestaurant. The
                            ' chosen template must declare every parameter that branch sets, or
                            ' the report engine rejects the unknown name.
                            If nR_ID = -1 Then

                                ' English or Arabic still follows PrintHoldLanguage, as on the
                                ' single-printer path, but only inside the nR_ID = -1 branch.
                                If PrintHoldLanguage = 1 Then
                                    rptPrinterDelivery.SetDataSource(dt1)
                                    rptPrinterDocument = rptPrinterDelivery
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                Else
                                    rptPrinterDeliveryArabic.SetDataSource(dt1)
                                    rptPrinterDocument = rptPrinterDeliveryArabic
                                End If
                            Else

                                ' Any nR_ID other than -1 selects the customer-name template,
                                ' whatever the language.
                                rptPrinterDeliveryWithCustomerName.SetDataSource(dt1)
                                rptPrinterDocument = rptPrinterDeliveryWithCustomerName
                                rptPrinterDocument.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                rptPrinterDocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                rptPrinterDocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                rptPrinterDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                            End If

                            ' The status values are the same as on the single-printer new-items
                            ' ticket: ChangeReports text in English, fixed text otherwise, and a
                            ' blank Cancel line.
                            If PrintHoldLanguage = 1 Then
                                rptPrinterDocument.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                                rptPrinterDocument.SetParameterValue("Cancel", " ")
                            Else
                                rptPrinterDocument.SetParameterValue("StatusOfHold", " جديد ")
                                rptPrinterDocument.SetParameterValue("Cancel", " ")
                            End If
                            ' The parameter set follows TypeOfSystemIsRestaurant even though the
                            ' template above was chosen by nR_ID.
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                ' The per-printer new-items ticket labels the hold through
                                ' GetHoldName, while the single-printer tickets use GetDName.
                                rptPrinterDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                rptPrinterDocument.SetParameterValue("CustomerName", CustomerName)
                                rptPrinterDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                rptPrinterDocument.SetParameterValue("CustomerPhone", Cphone)
                                rptPrinterDocument.SetParameterValue("CustomerAdress", Dadress)
                            Else
                                ' The _R_ values are the same shared ones as on the single-printer
                                ' path, but the hold label is taken from
                                ' GetHoldName(_R_TableNumber).
                                rptPrinterDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                rptPrinterDocument.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                rptPrinterDocument.SetParameterValue("CustomerName", _R_CustomerName)
                                rptPrinterDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                rptPrinterDocument.SetParameterValue("CustomerPhone", Cphone)
                                rptPrinterDocument.SetParameterValue("CustomerAdress", Dadress)
                            End If

                            Try
                                ' The ticket goes to the printer named in this settings row, the
                                ' same name that filtered dt1. Each station therefore prints only
                                ' its own items.
                                rptPrinterDocument.PrintOptions.PrinterName = dtSetting.Rows(i).Item("PrinterNameTex")
                            Catch ex As Exception
                                ' Starts False for each rejected printer name and becomes True
                                ' once the WMI search below matches at least one printer.
                                Dim kitchenFound As Boolean = False
                                Try
                                    Dim settingPrinterName As String = dtSetting.Rows(i).Item("PrinterNameTex")

                                    Dim pr As System.Management.ManagementObject
                                    Dim prs As System.Management.ManagementObjectCollection
                                    Dim prq As System.Management.ManagementObjectSearcher
                                    ' Uses the same escaping and substring match as the
                                    ' single-printer search, built from this row's PrinterNameTex.
                                    prq = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(settingPrinterName, "\", "\\"), "'", "\'") & "%'")
                                    prs = prq.Get()
                                    For Each pr In prs
                                        rptPrinterDocument.PrintOptions.PrinterName = pr("name")
                                        ' This is set inside the loop, so any printer whose name
                                        ' contains the text counts as found.
                                        kitchenFound = True
                                    Next
                                Catch e2 As Exception
                                End Try
                                ' This second search runs only when the first search matched no
                                ' printer. A match on PrintInvoicePrinterNameWithOutTDS is then
                                ' used for the kitchen ticket.
                                If Not kitchenFound Then
                                    Try
                                        Dim pr As System.Management.ManagementObject
                                        Dim prs As System.Management.ManagementObjectCollection
                                        Dim prq As System.Management.ManagementObjectSearcher
                                        ' PrintInvoicePrinterNameWithOutTDS is the last resort. As
                                        ' in the other searches, the last match wins, and no match
                                        ' leaves the printer unchanged.
                                        prq = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintInvoicePrinterNameWithOutTDS, "\", "\\"), "'", "\'") & "%'")
                                        prs = prq.Get()
                                        For Each pr In prs
                                            rptPrinterDocument.PrintOptions.PrinterName = pr("name")
                                        Next
                                    Catch ex43 As Exception

                                    End Try
                                End If

                            End Try
                            ' Prints one copy of this printer's ticket. The loop then moves on to
                            ' the next settings row.
                            rptPrinterDocument.PrintToPrinter(1, True, 0, 0)

                            ' Each per-printer document is closed and disposed before moving to
                            ' the next printer, so report jobs do not build up over a long printer
                            ' list.
                            rptPrinterDocument.Close()
                            ' Disposing rptPrinterDocument also disposes whichever of the three
                            ' templates it points to.
                            rptPrinterDocument.Dispose()
                            ' IsNot compares references, so each template that was not chosen is
                            ' disposed here and the chosen one only once, through
                            ' rptPrinterDocument. For example, with the Arabic template chosen,
                            ' the English and customer-name templates are disposed on these lines
                            ' and the Arabic one on the line above.
                            If rptPrinterDelivery IsNot rptPrinterDocument Then rptPrinterDelivery.Dispose()
                            If rptPrinterDeliveryArabic IsNot rptPrinterDocument Then rptPrinterDeliveryArabic.Dispose()
                            If rptPrinterDeliveryWithCustomerName IsNot rptPrinterDocument Then rptPrinterDeliveryWithCustomerName.Dispose()
                            ' Forces a full garbage collection after each printer's documents are
                            ' disposed, before the next printer is handled.
                            GC.Collect()
                            ' dt1 belongs to this iteration only and is not read again after
                            ' printing.
                            dt1.Dispose()
                        End If

                    Next
                    ' Disposed when the new-items loop ends. The removed-items and added-items
                    ' blocks each fetch their own printer list.
                    dtSetting.Dispose()
                End If
            End If
            ' The removed-items ticket prints after the new-items ticket. The added-items ticket
            ' follows it, so one call can print up to three tickets per printer.
            If dtDeleteHeader.Rows.Count > 0 Then
                ' Uses the same split as for new items: 1 sends one removed ticket to
                ' PrintHoldPrinterName, and any other value sends one ticket to each printer that
                ' has removed items.
                If 1 = PrintTypeOfKitchenPrinterName Then

                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                        If PrintHoldLanguage = 1 Then
                            ' The removed ticket reuses the English template that may already have
                            ' printed the new items. SetDataSource swaps its rows for
                            ' dtDeleteHeader, and the labels are set again.
                            rptDeliveryCrystalReports.SetDataSource(dtDeleteHeader)
                            rptDocument = rptDeliveryCrystalReports
                            rptDocument.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                            rptDocument.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            rptDocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            rptDocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            rptDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        Else
                            ' The single-printer Arabic removed ticket gets no label formulas,
                            ' unlike the Arabic new-items ticket.
                            rptDeliveryCrystalReportsArabic.SetDataSource(dtDeleteHeader)
                            rptDocument = rptDeliveryCrystalReportsArabic
                        End If
                    Else
                        ' As for new items, the customer-name template gets four labels but not
                        ' lblThash.
                        rptDeliveryCrystalReportsWithCustomerName.SetDataSource(dtDeleteHeader)
                        rptDocument = rptDeliveryCrystalReportsWithCustomerName
                        rptDocument.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        rptDocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        rptDocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        rptDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If

                    ' HoldNumber is set again in the branch below, and that later value is the one
                    ' printed.
                    rptDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    ' ParamStatusOfHoldDel and ParamCancel are the ChangeReports keys for the
                    ' removed ticket's two status lines.
                    If PrintHoldLanguage = 1 Then
                        ' The removed ticket fills Cancel with real text, unlike the new and added
                        ' tickets.
                        rptDocument.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))
                        rptDocument.SetParameterValue("Cancel", ChangeReports("ParamCancel"))
                    Else
                        ' Fixed Arabic text fills both lines in place of the ChangeReports keys.
                        rptDocument.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                        rptDocument.SetParameterValue("Cancel", "  الغاء الطلب  ")
                    End If

                    Try
                        ' Uses the same target printer and the same WMI fallback as the new-items
                        ' ticket.
                        rptDocument.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim pr As System.Management.ManagementObject
                            Dim prs As System.Management.ManagementObjectCollection
                            Dim prq As System.Management.ManagementObjectSearcher
                            prq = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                            prs = prq.Get()
                            For Each pr In prs
                                rptDocument.PrintOptions.PrinterName = pr("name")
                            Next
                        Catch ex2 As Exception

                        End Try
                    End Try
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        rptDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetDName(HoldNumber))
                        rptDocument.SetParameterValue("CustomerName", CustomerName)
                        rptDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        rptDocument.SetParameterValue("CustomerPhone", Cphone)
                        rptDocument.SetParameterValue("CustomerAdress", Dadress)
                    Else
                        rptDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetDName(_R_TableNumber))
                        rptDocument.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        rptDocument.SetParameterValue("CustomerName", _R_CustomerName)
                        rptDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        rptDocument.SetParameterValue("CustomerPhone", Cphone)
                        rptDocument.SetParameterValue("CustomerAdress", Dadress)
                    End If
                    ' One copy of the removed ticket prints before the added-items block starts.
                    rptDocument.PrintToPrinter(1, True, 0, 0)
                Else
                    ' A fresh printer list is read for the removed items. Its rows are walked the
                    ' same way as for new items.
                    Dim dtSetting As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtprinterName As New DataTable
                    For i As Integer = 0 To dtSetting.Rows.Count - 1
                        Dim dt1 As DataTable = New DataTable
                        ' The removed headers are passed in so each printer receives only its own
                        ' removed items.
                        dt1 = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderDeleteByPrinterName(dtSetting.Rows(i).Item("PrinterNameTex"), HoldNumber, dtDeleteHeader)
                        ' A printer that has no removed items of its own gets no removed ticket.
                        If dt1.Rows.Count > 0 Then
                            Dim copyPrinting As Integer = 0
                            Dim rptPrinterDocument As ReportDocument = Nothing
                            Dim rptPrinterDelivery As DeliveryCrystalReports = New DeliveryCrystalReports
                            Dim rptPrinterDeliveryArabic As DeliveryCrystalReportsArabic = New DeliveryCrystalReportsArabic
                            Dim rptPrinterDeliveryWithCustomerName As DeliveryCrystalReportsWithCustomerName = New DeliveryCrystalReportsWithCustomerName
                            ' As on the new-items per-printer path, the template follows nR_ID and
                            ' the parameters below follow TypeOfSystemIsRestaurant.
                            If nR_ID = -1 Then

                                If PrintHoldLanguage = 1 Then
                                    rptPrinterDelivery.SetDataSource(dt1)
                                    rptPrinterDocument = rptPrinterDelivery
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                Else
                                    rptPrinterDeliveryArabic.SetDataSource(dt1)
                                    rptPrinterDocument = rptPrinterDeliveryArabic
                                End If
                            Else

                                rptPrinterDeliveryWithCustomerName.SetDataSource(dt1)
                                rptPrinterDocument = rptPrinterDeliveryWithCustomerName
                                rptPrinterDocument.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                rptPrinterDocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                rptPrinterDocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                rptPrinterDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                            End If

                            If PrintHoldLanguage = 1 Then
                                ' Uses the same removed-item status keys as the single-printer
                                ' removed ticket.
                                rptPrinterDocument.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))
                                rptPrinterDocument.SetParameterValue("Cancel", ChangeReports("ParamCancel"))
                            Else
                                rptPrinterDocument.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                rptPrinterDocument.SetParameterValue("Cancel", "  الغاء الطلب  ")
                            End If

                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                ' Unlike the per-printer new-items ticket, the removed ticket
                                ' labels the hold with GetDName.
                                rptPrinterDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetDName(HoldNumber))
                                rptPrinterDocument.SetParameterValue("CustomerName", CustomerName)
                                rptPrinterDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                rptPrinterDocument.SetParameterValue("CustomerPhone", Cphone)
                                rptPrinterDocument.SetParameterValue("CustomerAdress", Dadress)
                            Else
                                rptPrinterDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetDName(_R_TableNumber))
                                rptPrinterDocument.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                rptPrinterDocument.SetParameterValue("CustomerName", _R_CustomerName)
                                rptPrinterDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                rptPrinterDocument.SetParameterValue("CustomerPhone", Cphone)
                                rptPrinterDocument.SetParameterValue("CustomerAdress", Dadress)
                            End If
                            Try
                                ' Sends the ticket to the printer named in this settings row.
                                rptPrinterDocument.PrintOptions.PrinterName = dtSetting.Rows(i).Item("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim settingPrinterName As String = dtSetting.Rows(i).Item("PrinterNameTex")

                                    Dim pr As System.Management.ManagementObject
                                    Dim prs As System.Management.ManagementObjectCollection
                                    Dim prq As System.Management.ManagementObjectSearcher
                                    ' There is only one WMI search here, with no second search on
                                    ' PrintInvoicePrinterNameWithOutTDS. With no match, the ticket
                                    ' prints on whatever printer the template already has.
                                    prq = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(settingPrinterName, "\", "\\"), "'", "\'") & "%'")
                                    prs = prq.Get()
                                    For Each pr In prs
                                        rptPrinterDocument.PrintOptions.PrinterName = pr("name")
                                    Next
                                Catch e2 As Exception
                                End Try

                            End Try
                            ' Prints one copy of this printer's removed ticket.
                            rptPrinterDocument.PrintToPrinter(1, True, 0, 0)

                            rptPrinterDocument.Close()
                            rptPrinterDocument.Dispose()
                            ' Uses the same reference checks as the new-items cleanup, so the
                            ' chosen template is disposed only once.
                            If rptPrinterDelivery IsNot rptPrinterDocument Then rptPrinterDelivery.Dispose()
                            If rptPrinterDeliveryArabic IsNot rptPrinterDocument Then rptPrinterDeliveryArabic.Dispose()
                            If rptPrinterDeliveryWithCustomerName IsNot rptPrinterDocument Then rptPrinterDeliveryWithCustomerName.Dispose()
                            GC.Collect()
                            dt1.Dispose()
                        End If

                    Next
                    ' The removed-items printer list is disposed once every printer has been
                    ' handled.
                    dtSetting.Dispose()
                End If
            End If
            ' This is the last ticket of the call: added items, driven by dtEditHeader. With no
            ' added headers, nothing more prints.
            If dtEditHeader.Rows.Count > 0 Then
                ' Uses the same 1-or-per-printer split as the other two tickets.
                If 1 = PrintTypeOfKitchenPrinterName Then

                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                        If PrintHoldLanguage = 1 Then
                            ' By this point the English template may already have printed the new
                            ' and removed tickets. Its rows are replaced with dtEditHeader.
                            rptDeliveryCrystalReports.SetDataSource(dtEditHeader)
                            rptDocument = rptDeliveryCrystalReports
                            rptDocument.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                            rptDocument.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            rptDocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            rptDocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            rptDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        Else
                            ' As with the removed ticket, the single-printer Arabic added ticket
                            ' gets no label formulas.
                            rptDeliveryCrystalReportsArabic.SetDataSource(dtEditHeader)
                            rptDocument = rptDeliveryCrystalReportsArabic
                        End If
                    Else
                        ' The customer-name template is set up the same way as for the other two
                        ' tickets.
                        rptDeliveryCrystalReportsWithCustomerName.SetDataSource(dtEditHeader)
                        rptDocument = rptDeliveryCrystalReportsWithCustomerName
                        rptDocument.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        rptDocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        rptDocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        rptDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If

                    ' HoldNumber is set here and again in the branch below. It gets the same
                    ' GetDName(HoldNumber) value there, or the _R_TableNumber label in the other
                    ' branch.
                    rptDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetDName(HoldNumber))
                    If PrintHoldLanguage = 1 Then
                        ' ParamStatusOfHoldAdd marks this as the added-items ticket. Cancel stays
                        ' blank, as on the new-items ticket.
                        rptDocument.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                        rptDocument.SetParameterValue("Cancel", " ")
                    Else
                        ' Fixed Arabic status text for added items, used instead of the
                        ' ChangeReports key.
                        rptDocument.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                        rptDocument.SetParameterValue("Cancel", " ")
                    End If
                    Try
                        ' Uses the same target printer and WMI fallback as the other
                        ' single-printer tickets.
                        rptDocument.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim pr As System.Management.ManagementObject
                            Dim prs As System.Management.ManagementObjectCollection
                            Dim prq As System.Management.ManagementObjectSearcher
                            prq = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                            prs = prq.Get()
                            For Each pr In prs
                                rptDocument.PrintOptions.PrinterName = pr("name")
                            Next
                        Catch ex2 As Exception

                        End Try
                    End Try
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        rptDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetDName(HoldNumber))
                        rptDocument.SetParameterValue("CustomerName", CustomerName)
                        rptDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        rptDocument.SetParameterValue("CustomerPhone", Cphone)
                        rptDocument.SetParameterValue("CustomerAdress", Dadress)
                    Else
                        rptDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetDName(_R_TableNumber))
                        rptDocument.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        rptDocument.SetParameterValue("CustomerName", _R_CustomerName)
                        rptDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        rptDocument.SetParameterValue("CustomerPhone", Cphone)
                        rptDocument.SetParameterValue("CustomerAdress", Dadress)
                    End If
                    ' Prints one copy of the added ticket. This is the last print on the
                    ' single-printer path.
                    rptDocument.PrintToPrinter(1, True, 0, 0)
                Else
                    ' A fresh printer list is read for the added items.
                    Dim dtSetting As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtprinterName As New DataTable
                    For i As Integer = 0 To dtSetting.Rows.Count - 1
                        Dim dt1 As DataTable = New DataTable
                        ' The added headers are passed in so each printer receives only its own
                        ' added items.
                        dt1 = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderAddByPrinterName(dtSetting.Rows(i).Item("PrinterNameTex"), HoldNumber, dtEditHeader)
                        ' A printer that has no added items of its own gets no added ticket.
                        If dt1.Rows.Count > 0 Then
                            Dim copyPrinting As Integer = 0
                            Dim rptPrinterDocument As ReportDocument = Nothing
                            Dim rptPrinterDelivery As DeliveryCrystalReports = New DeliveryCrystalReports
                            Dim rptPrinterDeliveryArabic As DeliveryCrystalReportsArabic = New DeliveryCrystalReportsArabic
                            Dim rptPrinterDeliveryWithCustomerName As DeliveryCrystalReportsWithCustomerName = New DeliveryCrystalReportsWithCustomerName
                            ' As on the other per-printer paths, the template follows nR_ID and
                            ' the parameters follow TypeOfSystemIsRestaurant.
                            If nR_ID = -1 Then

                                If PrintHoldLanguage = 1 Then
                                    rptPrinterDelivery.SetDataSource(dt1)
                                    rptPrinterDocument = rptPrinterDelivery
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    rptPrinterDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                Else
                                    rptPrinterDeliveryArabic.SetDataSource(dt1)
                                    rptPrinterDocument = rptPrinterDeliveryArabic
                                End If
                            Else

                                rptPrinterDeliveryWithCustomerName.SetDataSource(dt1)
                                rptPrinterDocument = rptPrinterDeliveryWithCustomerName
                                rptPrinterDocument.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                rptPrinterDocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                rptPrinterDocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                rptPrinterDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                            End If
                            ' The data source is bound again whether or not VerifyDatabase throws,
                            ' so dt1 is attached on both paths before printing.
                            Try
                                rptPrinterDocument.VerifyDatabase()
                                rptPrinterDocument.SetDataSource(dt1)

                            Catch ex As Exception
                                rptPrinterDocument.SetDataSource(dt1)
                            End Try

                            ' Uses the same added-item status values as the single-printer added
                            ' ticket.
                            If PrintHoldLanguage = 1 Then
                                rptPrinterDocument.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                                rptPrinterDocument.SetParameterValue("Cancel", " ")
                            Else
                                rptPrinterDocument.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                rptPrinterDocument.SetParameterValue("Cancel", " ")
                            End If
                            ' In the added-items per-printer path, the printer is first set to
                            ' PrintHoldPrinterName and then replaced by the assigned printer
                            ' below. If both the assigned name and its WMI search fail, this
                            ' ticket still prints on PrintHoldPrinterName.
                            Try
                                rptPrinterDocument.PrintOptions.PrinterName = PrintHoldPrinterName
                            Catch ex As Exception
                                Try
                                    Dim pr As System.Management.ManagementObject
                                    Dim prs As System.Management.ManagementObjectCollection
                                    Dim prq As System.Management.ManagementObjectSearcher
                                    prq = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                                    prs = prq.Get()
                                    For Each pr In prs
                                        rptPrinterDocument.PrintOptions.PrinterName = pr("name")
                                    Next
                                Catch ex2 As Exception

                                End Try
                            End Try
                            ' The hold label here uses GetDName, as on the removed per-printer
                            ' ticket.
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                rptPrinterDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetDName(HoldNumber))
                                rptPrinterDocument.SetParameterValue("CustomerName", CustomerName)
                                rptPrinterDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                rptPrinterDocument.SetParameterValue("CustomerPhone", Cphone)
                                rptPrinterDocument.SetParameterValue("CustomerAdress", Dadress)
                            Else
                                rptPrinterDocument.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetDName(_R_TableNumber))
                                rptPrinterDocument.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                rptPrinterDocument.SetParameterValue("CustomerName", _R_CustomerName)
                                rptPrinterDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                rptPrinterDocument.SetParameterValue("CustomerPhone", Cphone)
                                rptPrinterDocument.SetParameterValue("CustomerAdress", Dadress)
                            End If
                            Try
                                ' Unlike the new-items path, a failed search here has no
                                ' PrintInvoicePrinterNameWithOutTDS step.
                                rptPrinterDocument.PrintOptions.PrinterName = dtSetting.Rows(i).Item("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim settingPrinterName As String = dtSetting.Rows(i).Item("PrinterNameTex")

                                    Dim pr As System.Management.ManagementObject
                                    Dim prs As System.Management.ManagementObjectCollection
                                    Dim prq As System.Management.ManagementObjectSearcher
                                    prq = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(settingPrinterName, "\", "\\"), "'", "\'") & "%'")
                                    prs = prq.Get()
                                    For Each pr In prs
                                        rptPrinterDocument.PrintOptions.PrinterName = pr("name")
                                    Next
                                Catch e2 As Exception
                                End Try
                            End Try
                            ' Prints one copy of this printer's added ticket.
                            rptPrinterDocument.PrintToPrinter(1, True, 0, 0)

                            rptPrinterDocument.Close()
                            rptPrinterDocument.Dispose()
                            ' Uses the same reference checks as the other per-printer cleanups.
                            If rptPrinterDelivery IsNot rptPrinterDocument Then rptPrinterDelivery.Dispose()
                            If rptPrinterDeliveryArabic IsNot rptPrinterDocument Then rptPrinterDeliveryArabic.Dispose()
                            If rptPrinterDeliveryWithCustomerName IsNot rptPrinterDocument Then rptPrinterDeliveryWithCustomerName.Dispose()
                            GC.Collect()
                            dt1.Dispose()
                        End If

                    Next
                    ' The added-items printer list is disposed after the last printer.
                    dtSetting.Dispose()

                End If
            End If

        End If
        Finally
            ' This cleanup runs whether or not PrintHold is 1.
            rptDocument.Close()
            ' If a single-printer ticket ran, rptDocument is the template that printed last and is
            ' disposed here. Otherwise it is the bare document created before the templates.
            rptDocument.Dispose()
            ' Each shared template is disposed once, either here when rptDocument points elsewhere
            ' or through rptDocument above. For example, if the last ticket used the Arabic
            ' template, these lines dispose the English and customer-name templates and skip the
            ' Arabic one.
            If rptDeliveryCrystalReports IsNot rptDocument Then rptDeliveryCrystalReports.Dispose()
            If rptDeliveryCrystalReportsWithCustomerName IsNot rptDocument Then rptDeliveryCrystalReportsWithCustomerName.Dispose()
            If rptDeliveryCrystalReportsArabic IsNot rptDocument Then rptDeliveryCrystalReportsArabic.Dispose()
            ' Forces a full garbage collection once all report objects of this call are disposed.
            GC.Collect()
            ' The header tables are disposed only here, after all three tickets. They are locals
            ' filled by GetTable, so nothing in this method reads them after this point.
            dtAddHeader.Dispose()
            dtDeleteHeader.Dispose()
            dtEditHeader.Dispose()
        End Try
    End Sub


End Class
