Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports POSDataAccess
Imports POSDataAccess.DataAccess
Imports System.Management

Partial Public Class PrintCrystalReport
    ''' <summary>
    ''' Prints the newest invoice as order tickets. nTableNumber of -1 means the order has no table.
    ''' With SplitCustomerOrder on, one ticket is built per printer group found on the invoice's
    ''' sub-categories; otherwise a single ticket covers the whole invoice. The parameters are
    ''' untyped, so they arrive as Object and are late-bound wherever they are used.
    ''' </summary>
    Public Shared Sub PrintTheLastInvoiceReporAutoRepairt(nTableNumber, PosNo, CarInformation)
        Dim objInv As New Invoice
        ' InvoiceNumber keeps its 0 start value only until the GetMaxInvoice call below. Every
        ' later filter, query and ticket in this method uses the fetched number.
        Dim InvoiceNumber As Integer = 0
        ' dt is the one DataTable for the whole call. Every Get_LastInvoiceInformation call below
        ' receives this same object to fill, and every ticket block binds it as the report's data
        ' source and reads its first row for the order type.
        Dim dt As New DataTable
        ' Ordernumber is reassigned inside each ticket block just before the OrderNumber parameter
        ' is set. No ticket prints a value left over from an earlier group, and in counter mode
        ' each ticket makes its own Get_CurrentOrderNumber call.
        Dim Ordernumber As Integer = 0

        ' Every ticket below belongs to this one invoice number, fetched once before any ticket is
        ' built.
        InvoiceNumber = PrintCrystalReportDataAcces.GetMaxInvoice(r_CompID, r_BranchID)

        ' SplitCustomerOrder is read once. It decides between per-printer tickets and a single
        ' ticket for the whole invoice.
        If SplitCustomerOrder = True Then

            ' Every row of SubCategoryDT is read by the column names Sub_Cat_Printer and
            ' Secondary_Printer. If either column is missing from the result, the DataRow indexer
            ' throws an ArgumentException on the first row.
            Dim SubCategoryDT As DataTable
            ' Calling ToString on a database NULL gives an empty string, so a NULL printer field
            ' counts as empty in every test below. A row with NULL in both fields is skipped like
            ' one with two blank strings.
            SubCategoryDT = SubCategory.GetAll_SubCategoryInformationsFromInvoice(InvoiceNumber, PosNo)

            ' An invoice with no sub-category rows prints nothing in split mode. There is no
            ' fallback to the single whole-invoice ticket.
            If SubCategoryDT.Rows.Count > 0 Then

                ' The t - 1 lookups in the later-row branches depend on t = 0 being handled
                ' separately.
                For t = 0 To SubCategoryDT.Rows.Count - 1

                    ' Sub_Cat_Printer wins over Secondary_Printer. A row with both fields empty
                    ' produces no ticket.
                    If Not SubCategoryDT.Rows(t)("Sub_Cat_Printer").ToString() = "" Then

                        ' The first row always prints. Later rows print only when their printer
                        ' differs from the row just before, so duplicates collapse only if the
                        ' rows come back grouped by printer. A printer that reappears after a
                        ' different one gets a second ticket.
                        If t = 0 Then


                            ' Loads the invoice lines routed to this section printer into dt. An
                            ' empty result skips this group without printing.
                            PrintCrystalReportDataAcces.Get_LastInvoiceInformation(InvoiceNumber, dt, PosNo,
                                                                                SubCategoryDT.Rows(t)("Sub_Cat_Printer").ToString(), "", -1, 0, r_CompID, r_BranchID)

                            ' Apart from skipping empty groups, this check is what lets every
                            ' later dt.Rows(0) read in this block index a row that exists. Without
                            ' it, the order-type tests and the copy-count test would throw on an
                            ' empty table.
                            If dt.Rows.Count > 0 Then

                                ' The four ticket blocks in this method (sub-category first row,
                                ' sub-category later rows, secondary first row, secondary later
                                ' rows) and the unsplit block are copies of one another. A change
                                ' to ticket layout, parameters or printing must be made in all of
                                ' them.
                                Dim report As New ReportDocument()
                                ' AutoInvoiceCrystal serves the translated layout and
                                ' AutoInvoiceCrystalArabic the Arabic one.
                                ' PrintOrderWithTDSLanguage picks which of the two is bound to dt
                                ' and becomes report, and only that one is printed, closed and
                                ' disposed further down.
                                Dim crystal As New AutoInvoiceCrystal
                                Dim crystal2 As New AutoInvoiceCrystalArabic

                                ' Only the value 1 selects the translated template, with its
                                ' labels fetched through ChangeReports. The values 0, 2 and every
                                ' other value take the Else branch and get the Arabic template.
                                If PrintOrderWithTDSLanguage = 1 Then
                                    ' dt is bound before any formula or parameter is set, so the
                                    ' lines listed on the ticket are exactly the rows this group's
                                    ' filter returned.
                                    crystal.SetDataSource(dt)
                                    report = crystal

                                    ' The quotes make the formula a Crystal string literal. A
                                    ' translation that contains a single quote would end the
                                    ' literal early and make the formula invalid.
                                    report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    ' Each formula name here is also the key passed to
                                    ' ChangeReports. A new translated label therefore needs a
                                    ' formula field of that name in AutoInvoiceCrystal and a
                                    ' ChangeReports entry under the same key.
                                    report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                                    report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                    report.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                                    report.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                                    report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                                    ' lblCarType is overwritten only on the translated template.
                                    ' The Arabic branch below leaves its car-type wording as
                                    ' stored in AutoInvoiceCrystalArabic.
                                    report.DataDefinition.FormulaFields("lblCarType").Text = "'" & ChangeReports("lblCarType") & "'"
                                Else
                                    crystal2.SetDataSource(dt)
                                    report = crystal2
                                    report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"


                                End If

                                ' Table numbering applies only when OrderNumberingMethod is 0 and
                                ' a real table was passed. The ticket then shows the table number;
                                ' otherwise it shows the running order number. VB's And evaluates
                                ' both sides.
                                If (OrderNumberingMethod = 0) And nTableNumber <> -1 Then
                                    ' nTableNumber is an Object, so this assignment converts it to
                                    ' Integer at run time, and a value that cannot be converted
                                    ' throws here before anything prints. For example,
                                    ' OrderNumberingMethod 0 with nTableNumber 12 prints 12. If
                                    ' nTableNumber is Nothing, the late-bound test above treats it
                                    ' as 0, which differs from -1, so table 0 is printed.
                                    Ordernumber = nTableNumber
                                Else
                                    ' For example, OrderNumberingMethod 1 with table 12, or
                                    ' OrderNumberingMethod 0 with nTableNumber -1, both arrive
                                    ' here. The printed number then comes from
                                    ' Get_CurrentOrderNumber, called with StartTime, r_CompID and
                                    ' r_BranchID, and not from the table.
                                    Ordernumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)

                                    Dim pointSettings As String() = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)

                                    If Ordernumber > CInt(pointSettings(199)) And CInt(pointSettings(199)) <> 0 Then

                                    End If

                                End If

                                ' The parameter names set below must exist in both
                                ' AutoInvoiceCrystal and AutoInvoiceCrystalArabic. Crystal raises
                                ' an error for an unknown parameter name and refuses to print
                                ' while a defined parameter has no value.
                                report.SetParameterValue("OrderNumber", Ordernumber)

                                ' Shows on the ticket which section the lines belong to.
                                report.SetParameterValue("PrinterName", SubCategoryDT.Rows(t)("Sub_Cat_Printer").ToString())

                                ' CarInformation is passed through to the report unchanged.
                                report.SetParameterValue("CarInformation", CarInformation)


                                ' This repeats the numbering test above with the same inputs. The
                                ' prefix and order-type labels therefore always match the kind of
                                ' number already placed in OrderNumber.
                                If (OrderNumberingMethod = 0) And nTableNumber <> -1 Then
                                    ' In table mode the table label is printed both as the number
                                    ' prefix and as the order type.
                                    If PrintOrderWithTDSLanguage = 1 Then
                                        ' ParamTableHash labels the number and ParamTable fills
                                        ' the order-type line. Both come through ChangeReports, so
                                        ' they follow the translated language like the formula
                                        ' labels set above.
                                        report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                                        report.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                                    Else
                                        ' These fixed Arabic strings take the place of
                                        ' ParamTableHash and ParamTable from the translated
                                        ' branch. Changing the table wording means editing the
                                        ' ChangeReports entries and these literals, in every
                                        ' ticket block.
                                        report.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                        report.SetParameterValue("OrderType", " طاولة ")
                                    End If


                                Else


                                    If PrintOrderWithTDSLanguage = 1 Then
                                        ' The order type is read from the first row only, so every
                                        ' row in dt is expected to carry the same Order_Type_No.
                                        ' Any value other than Delivery, Table, TakeAway or Order
                                        ' falls through to the paid-table label.
                                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                                            ' Each comparison is late-bound between the row's
                                            ' Object value and an OrderType member. Order_Type_No
                                            ' is converted at run time for each test, working down
                                            ' the chain until one matches.
                                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then

                                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then


                                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then


                                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                                        Else


                                            ' ParamPaidTable is the catch-all label. An
                                            ' Order_Type_No value with no ElseIf of its own still
                                            ' prints, under this label.
                                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))
                                        End If
                                    Else
                                        ' The Arabic literals follow the same order-type order as
                                        ' the translated branch above. A new order type needs an
                                        ' entry in both branches.
                                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                                            ' For example, with PrintOrderWithTDSLanguage 0 and a
                                            ' delivery row first in dt, the prefix becomes this
                                            ' delivery literal, and the print step further down
                                            ' sends NumberOfPtintDeliveryInvoice copies.
                                            report.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then

                                            report.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then

                                            report.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then

                                            report.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                        Else

                                            report.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                        End If
                                    End If


                                    ' Outside table mode the order-type line is sent empty. It
                                    ' still has to be set, because an unset parameter blocks
                                    ' printing.
                                    If PrintOrderWithTDSLanguage = 1 Then
                                        ' Both language branches pass an empty string. Text for
                                        ' either language would go in the branch that matches the
                                        ' translated or Arabic template.
                                        report.SetParameterValue("OrderType", "")

                                    Else
                                        report.SetParameterValue("OrderType", "")

                                    End If

                                End If

                                ' PrinterName has to be set before PrintToPrinter below. The print
                                ' call goes to whatever printer PrintOptions holds at that moment.
                                Try

                                    ' Every ticket goes to PrintOrderWithTDSPrinterName, whichever
                                    ' section printer was used to filter its rows. The section's
                                    ' printer name reaches the ticket only through the PrinterName
                                    ' parameter, as printed text.
                                    report.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                                Catch ex As Exception
                                    ' Any WMI error inside this inner Try ends the lookup without
                                    ' a message. The method then goes on to the print step with
                                    ' the printer name the report already had.
                                    Try
                                        ' Reached only when the configured name is not accepted as
                                        ' it stands. Backslashes and single quotes are escaped so
                                        ' the name stays inside the WQL string literal. The
                                        ' surrounding % signs turn it into a contains-match, and
                                        ' any % or _ already in the name also act as wildcards.
                                        Dim searchObj As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                        ' Get runs the WQL query against the local WMI service.
                                        ' When no installed printer matches, the loop below never
                                        ' runs and PrinterName keeps its earlier value.
                                        Dim searchCol As ManagementObjectCollection = searchObj.Get()
                                        Dim objItem As ManagementObject
                                        ' When several printers match, each assignment overwrites
                                        ' the last, so the final match in WMI order is used.
                                        For Each objItem In searchCol
                                            ' objItem("name") returns an Object holding the
                                            ' printer's full Windows name, and that full name is
                                            ' what PrintOptions.PrinterName receives.
                                            report.PrintOptions.PrinterName = objItem("name")
                                        Next

                                    Catch exc As Exception
                                    End Try


                                End Try

                                ' Delivery orders print NumberOfPtintDeliveryInvoice collated
                                ' copies; every other type prints one. Every page is sent.
                                Try
                                    ' The copy count reads Order_Type_No from dt's first row, the
                                    ' same row the non-table labels use. In table mode the count
                                    ' still depends on this row. For example,
                                    ' NumberOfPtintDeliveryInvoice 3 on a delivery ticket prints 3
                                    ' collated copies, and a take-away ticket prints 1.
                                    If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                                        report.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                    Else
                                        report.PrintToPrinter(1, True, 0, 0)
                                    End If
                                Finally
                                    ' The report is closed and disposed before the next group is
                                    ' built, so each ticket releases its report engine resources
                                    ' before another is loaded.
                                    report.Close()
                                    ' Close and Dispose sit in a Finally, so both run even when
                                    ' PrintToPrinter throws. With no Catch here, the exception
                                    ' then leaves the method, and the loop does not reach later
                                    ' printer groups.
                                    report.Dispose()
                                End Try

                                ' Forces a full collection once per printed ticket, so each ticket
                                ' adds that pause to the run.
                                GC.Collect()

                                ' This line runs only after a ticket has been sent. A group whose
                                ' fill returned no rows skips the whole block, including this
                                ' line.
                                dt.Dispose()

                            End If

                        Else

                            ' Only the previous row is compared. If that row was routed by
                            ' Secondary_Printer, its Sub_Cat_Printer is empty, so this row prints
                            ' as a new group.
                            If SubCategoryDT.Rows(t)("Sub_Cat_Printer").ToString <> SubCategoryDT.Rows(t - 1)("Sub_Cat_Printer").ToString Then

                                ' For example, Sub_Cat_Printer values K, K, B, K on rows 0 to 3
                                ' print K at row 0, B at row 2 and K again at row 3. Row 1 is
                                ' skipped because it matches row 0.
                                PrintCrystalReportDataAcces.Get_LastInvoiceInformation(InvoiceNumber, dt, PosNo,
                                                                                    SubCategoryDT.Rows(t)("Sub_Cat_Printer").ToString(), "", -1, 0, r_CompID, r_BranchID)

                                ' This is the same guard as for the first row. A later printer
                                ' whose filter finds no invoice lines prints nothing, and the loop
                                ' continues with the next row.
                                If dt.Rows.Count > 0 Then

                                    Dim report As New ReportDocument()
                                    Dim crystal As New AutoInvoiceCrystal
                                    Dim crystal2 As New AutoInvoiceCrystalArabic

                                    If PrintOrderWithTDSLanguage = 1 Then
                                        crystal.SetDataSource(dt)
                                        ' For a later group the template is bound to dt as just
                                        ' refilled for row t's printer, not to the previous
                                        ' group's lines.
                                        report = crystal

                                        report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                        report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                        report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                                        report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                        report.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                                        report.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                                        report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                                        report.DataDefinition.FormulaFields("lblCarType").Text = "'" & ChangeReports("lblCarType") & "'"
                                    Else
                                        crystal2.SetDataSource(dt)
                                        report = crystal2
                                        report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                    End If
                                    ' In counter mode Get_CurrentOrderNumber is called again for
                                    ' this group. The printed number is fetched when this group is
                                    ' built, not reused from the first ticket.
                                    If (OrderNumberingMethod = 0) And nTableNumber <> -1 Then
                                        Ordernumber = nTableNumber
                                    Else
                                        Ordernumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)

                                        Dim pointSettings As String() = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)

                                        If Ordernumber > CInt(pointSettings(199)) And CInt(pointSettings(199)) <> 0 Then

                                        End If

                                    End If

                                    report.SetParameterValue("OrderNumber", Ordernumber)

                                    ' The value comes from row t, the first row of a new run of
                                    ' this printer. It names the same printer that was passed as
                                    ' the filter when dt was filled just above.
                                    report.SetParameterValue("PrinterName", SubCategoryDT.Rows(t)("Sub_Cat_Printer").ToString())

                                    ' CarInformation goes unchanged onto every section ticket, so
                                    ' each section printout carries the same car details.
                                    report.SetParameterValue("CarInformation", CarInformation)
                                    If (OrderNumberingMethod = 0) And nTableNumber <> -1 Then
                                        If PrintOrderWithTDSLanguage = 1 Then
                                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                                            report.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                                        Else
                                            report.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                            report.SetParameterValue("OrderType", " طاولة ")
                                        End If


                                    Else

                                        If PrintOrderWithTDSLanguage = 1 Then
                                            ' Order_Type_No is read from this group's dt. Each
                                            ' section ticket takes its label from its own first
                                            ' line, not from the first ticket of the invoice.
                                            If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                                                report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then

                                                report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then


                                                report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then


                                                report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                                            Else


                                                report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))
                                            End If
                                        Else
                                            If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                                                report.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then

                                                report.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then

                                                report.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then

                                                report.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                            Else

                                                report.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                            End If
                                        End If


                                        If PrintOrderWithTDSLanguage = 1 Then
                                            report.SetParameterValue("OrderType", "")

                                        Else
                                            report.SetParameterValue("OrderType", "")

                                        End If
                                    End If
                                    ' Later groups target the same PrintOrderWithTDSPrinterName as
                                    ' the first group. Only the PrinterName parameter text changes
                                    ' from one section ticket to the next.
                                    Try

                                        report.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                                    Catch ex As Exception
                                        Try
                                            ' The escaping and the contains-match are the same as
                                            ' in the first-row block. A name containing % or _
                                            ' widens the match in the same way here.
                                            Dim searchObj As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                            Dim searchCol As ManagementObjectCollection = searchObj.Get()
                                            Dim objItem As ManagementObject
                                            For Each objItem In searchCol
                                                report.PrintOptions.PrinterName = objItem("name")
                                            Next

                                        Catch exc As Exception
                                        End Try


                                    End Try

                                    Try
                                        ' The copy rule follows this group's first row. A delivery
                                        ' invoice split over several printers prints
                                        ' NumberOfPtintDeliveryInvoice copies of each section
                                        ' ticket.
                                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                                            report.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                        Else
                                            report.PrintToPrinter(1, True, 0, 0)
                                        End If
                                    Finally
                                        report.Close()
                                        ' If this print throws, the report is still closed and
                                        ' disposed, and the exception ends the loop for every
                                        ' group after this one.
                                        report.Dispose()
                                    End Try

                                    ' The collection runs once per printed later group, so an
                                    ' invoice split over many printers pays this pause several
                                    ' times.
                                    GC.Collect()

                                    dt.Dispose()

                                End If
                            End If

                        End If

                    ElseIf Not SubCategoryDT.Rows(t)("Secondary_Printer").ToString = "" Then

                        ' A row reaches this branch only when its Sub_Cat_Printer is empty. A
                        ' first row routed only by Secondary_Printer therefore always builds a
                        ' ticket, as long as its filter finds lines.
                        If t = 0 Then


                            ' The secondary printer goes in the fifth argument with the fourth
                            ' left empty. This is the reverse of the Sub_Cat_Printer branch and
                            ' selects the other filter.
                            PrintCrystalReportDataAcces.Get_LastInvoiceInformation(InvoiceNumber, dt, PosNo,
                                                                               "", SubCategoryDT.Rows(t)("Secondary_Printer").ToString(), -1, 0, r_CompID, r_BranchID)

                            ' An empty result for the secondary filter prints nothing for this
                            ' row. The loop still moves on to row 1.
                            If dt.Rows.Count > 0 Then

                                Dim report As New ReportDocument()
                                Dim crystal As New AutoInvoiceCrystal
                                Dim crystal2 As New AutoInvoiceCrystalArabic

                                If PrintOrderWithTDSLanguage = 1 Then
                                    crystal.SetDataSource(dt)
                                    ' The secondary-printer ticket uses the same templates and
                                    ' labels as a category-printer ticket. Only the rows in dt and
                                    ' the PrinterName text differ.
                                    report = crystal

                                    report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                                    report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                    report.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                                    report.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                                    report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                                    report.DataDefinition.FormulaFields("lblCarType").Text = "'" & ChangeReports("lblCarType") & "'"
                                Else
                                    crystal2.SetDataSource(dt)
                                    report = crystal2
                                    report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"


                                End If

                                If (OrderNumberingMethod = 0) And nTableNumber <> -1 Then
                                    Ordernumber = nTableNumber
                                Else
                                    ' Counter numbering is fetched here as in the category
                                    ' branches. A secondary ticket gets a number from the same
                                    ' Get_CurrentOrderNumber call as any other ticket.
                                    Ordernumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)

                                    Dim pointSettings As String() = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)

                                    If Ordernumber > CInt(pointSettings(199)) And CInt(pointSettings(199)) <> 0 Then

                                    End If

                                End If

                                report.SetParameterValue("OrderNumber", Ordernumber)

                                ' PrinterName shows the Secondary_Printer value, because that
                                ' value, not Sub_Cat_Printer, filtered dt for this ticket.
                                report.SetParameterValue("PrinterName", SubCategoryDT.Rows(t)("Secondary_Printer").ToString())

                                report.SetParameterValue("CarInformation", CarInformation)

                                If (OrderNumberingMethod = 0) And nTableNumber <> -1 Then
                                    If PrintOrderWithTDSLanguage = 1 Then
                                        report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                                        report.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                                    Else
                                        report.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                        report.SetParameterValue("OrderType", " طاولة ")
                                    End If


                                Else

                                    If PrintOrderWithTDSLanguage = 1 Then
                                        ' The order-type label follows the first row of the lines
                                        ' found for the secondary printer.
                                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then

                                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then


                                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then


                                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                                        Else


                                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))
                                        End If
                                    Else
                                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                                            report.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then

                                            report.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then

                                            report.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then

                                            report.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                        Else

                                            report.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                        End If
                                    End If


                                    If PrintOrderWithTDSLanguage = 1 Then
                                        report.SetParameterValue("OrderType", "")

                                    Else
                                        report.SetParameterValue("OrderType", "")

                                    End If
                                End If

                                Try

                                    ' A secondary ticket also goes to
                                    ' PrintOrderWithTDSPrinterName. The Secondary_Printer value
                                    ' only filters rows and fills the PrinterName text.
                                    report.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                                Catch ex As Exception
                                    Try
                                        Dim searchObj As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                        Dim searchCol As ManagementObjectCollection = searchObj.Get()
                                        Dim objItem As ManagementObject
                                        For Each objItem In searchCol
                                            report.PrintOptions.PrinterName = objItem("name")
                                        Next

                                    Catch exc As Exception
                                    End Try


                                End Try

                                Try
                                    ' Delivery copies apply to secondary tickets the same way. A
                                    ' delivery row first in dt prints NumberOfPtintDeliveryInvoice
                                    ' copies.
                                    If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                                        report.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                    Else
                                        report.PrintToPrinter(1, True, 0, 0)
                                    End If
                                Finally
                                    report.Close()
                                    report.Dispose()
                                End Try

                                GC.Collect()

                                dt.Dispose()

                            End If

                        Else

                            ' The same adjacent-row rule as above, keyed on Secondary_Printer,
                            ' unless the previous row went through its category printer.
                            If SubCategoryDT.Rows(t - 1)("Sub_Cat_Printer").ToString <> "" OrElse SubCategoryDT.Rows(t)("Secondary_Printer").ToString <> SubCategoryDT.Rows(t - 1)("Secondary_Printer").ToString Then

                                ' For example, rows (A, empty), (empty, X), (empty, X), (empty, Y)
                                ' print A at row 0. Row 1 prints X because the previous row had a
                                ' category printer. Row 2 is skipped because X matches. Row 3
                                ' prints Y.
                                PrintCrystalReportDataAcces.Get_LastInvoiceInformation(InvoiceNumber, dt, PosNo,
                                                                                  "", SubCategoryDT.Rows(t)("Secondary_Printer").ToString(), -1, 0, r_CompID, r_BranchID)

                                ' This guard also keeps the dt.Rows(0) reads below on an existing
                                ' row when the secondary filter finds nothing.
                                If dt.Rows.Count > 0 Then

                                    Dim report As New ReportDocument()
                                    Dim crystal As New AutoInvoiceCrystal
                                    Dim crystal2 As New AutoInvoiceCrystalArabic

                                    If PrintOrderWithTDSLanguage = 1 Then
                                        crystal.SetDataSource(dt)
                                        report = crystal

                                        report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                        report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                        report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                                        report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                        report.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                                        report.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                                        report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                                        report.DataDefinition.FormulaFields("lblCarType").Text = "'" & ChangeReports("lblCarType") & "'"
                                    Else
                                        crystal2.SetDataSource(dt)
                                        report = crystal2
                                        report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"


                                    End If

                                    If (OrderNumberingMethod = 0) And nTableNumber <> -1 Then
                                        Ordernumber = nTableNumber
                                    Else
                                        ' Each later secondary group fetches its own counter
                                        ' value, as the category groups do.
                                        Ordernumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)

                                        Dim pointSettings As String() = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)

                                        If Ordernumber > CInt(pointSettings(199)) And CInt(pointSettings(199)) <> 0 Then

                                        End If

                                    End If

                                    report.SetParameterValue("OrderNumber", Ordernumber)

                                    ' The text comes from row t's Secondary_Printer, the same
                                    ' value passed as the fifth argument of the fill above.
                                    report.SetParameterValue("PrinterName", SubCategoryDT.Rows(t)("Secondary_Printer").ToString())

                                    report.SetParameterValue("CarInformation", CarInformation)

                                    If (OrderNumberingMethod = 0) And nTableNumber <> -1 Then
                                        If PrintOrderWithTDSLanguage = 1 Then
                                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                                            report.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                                        Else
                                            report.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                            report.SetParameterValue("OrderType", " طاولة ")
                                        End If


                                    Else

                                        If PrintOrderWithTDSLanguage = 1 Then
                                            ' The label again depends only on dt's first row for
                                            ' this secondary group.
                                            If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                                                report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then

                                                report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then


                                                report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then


                                                report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                                            Else


                                                report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))
                                            End If
                                        Else
                                            If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                                                report.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then

                                                report.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then

                                                report.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then

                                                report.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                            Else

                                                report.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                            End If
                                        End If


                                        If PrintOrderWithTDSLanguage = 1 Then
                                            report.SetParameterValue("OrderType", "")

                                        Else
                                            report.SetParameterValue("OrderType", "")

                                        End If
                                    End If
                                    Try

                                        ' The same fixed target printer applies. Failure falls
                                        ' back to the WMI name search below.
                                        report.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                                    Catch ex As Exception
                                        Try
                                            Dim searchObj As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                            Dim searchCol As ManagementObjectCollection = searchObj.Get()
                                            Dim objItem As ManagementObject
                                            For Each objItem In searchCol
                                                report.PrintOptions.PrinterName = objItem("name")
                                            Next

                                        Catch exc As Exception
                                        End Try


                                    End Try

                                    Try
                                        ' The copy count is chosen from the first row of this
                                        ' secondary group's lines.
                                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                                            report.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                        Else
                                            report.PrintToPrinter(1, True, 0, 0)
                                        End If
                                    Finally
                                        report.Close()
                                        report.Dispose()
                                    End Try

                                    ' One more full collection follows every printed later
                                    ' secondary group.
                                    GC.Collect()

                                    dt.Dispose()

                                End If
                            End If
                        End If


                    End If

                Next

            End If

        Else


            ' Both printer filters are empty here, so dt receives the lines of the whole invoice
            ' rather than one section's.
            PrintCrystalReportDataAcces.Get_LastInvoiceInformation(InvoiceNumber, dt, PosNo, "",
                                                                   "", -1, 0, r_CompID, r_BranchID)

            ' An invoice whose fill returns no lines prints nothing, and the method ends without
            ' an error.
            If dt.Rows.Count > 0 Then

                Dim report As New ReportDocument()
                Dim crystal As New AutoInvoiceCrystal
                Dim crystal2 As New AutoInvoiceCrystalArabic

                ' In unsplit mode the same language switch picks the template, so a single ticket
                ' looks like a section ticket apart from the PrinterName text.
                If PrintOrderWithTDSLanguage = 1 Then
                    crystal.SetDataSource(dt)
                    ' Here dt holds every line of the invoice, so the translated template lists
                    ' all sections on one ticket.
                    report = crystal

                    report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                    report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                    report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                    report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    report.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                    report.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                    report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"

                    ' As in the split blocks, lblCarType is set only for the translated template.
                    report.DataDefinition.FormulaFields("lblCarType").Text = "'" & ChangeReports("lblCarType") & "'"
                Else
                    crystal2.SetDataSource(dt)
                    report = crystal2
                    report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                End If

                ' This is the same numbering rule as the split branches, so split and unsplit
                ' tickets show the same kind of number.
                If (OrderNumberingMethod = 0) And nTableNumber <> -1 Then
                    ' With nTableNumber -1, the counter path below runs even when
                    ' OrderNumberingMethod is 0.
                    Ordernumber = nTableNumber
                Else
                    Ordernumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)

                    Dim pointSettings As String() = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)

                    If Ordernumber > CInt(pointSettings(199)) And CInt(pointSettings(199)) <> 0 Then

                    End If

                End If

                ' OrderNumber is always given a value before printing, from either the table or
                ' the counter path.
                report.SetParameterValue("OrderNumber", Ordernumber)

                ' With no section to show, the parameter receives a single space. This gives it a
                ' value without printing a name.
                report.SetParameterValue("PrinterName", " ")

                report.SetParameterValue("CarInformation", CarInformation)
                ' The table test is repeated so the labels match the number chosen above, as in
                ' the split blocks.
                If (OrderNumberingMethod = 0) And nTableNumber <> -1 Then
                    If PrintOrderWithTDSLanguage = 1 Then
                        report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                        report.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                    Else
                        report.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                        report.SetParameterValue("OrderType", " طاولة ")
                    End If


                Else

                    If PrintOrderWithTDSLanguage = 1 Then
                        ' With all lines in dt, the label comes from the invoice's first line. An
                        ' invoice whose lines carry mixed order types is labelled by that first
                        ' line.
                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then

                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then


                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then


                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                        Else


                            report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))
                        End If
                    Else
                        ' The Arabic literals here follow the same order-type chain as the split
                        ' blocks.
                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                            report.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")

                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then

                            report.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then

                            report.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then

                            report.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                        Else

                            report.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                        End If
                    End If


                    If PrintOrderWithTDSLanguage = 1 Then
                        report.SetParameterValue("OrderType", "")

                    Else
                        report.SetParameterValue("OrderType", "")

                    End If
                End If
                ' The single ticket goes to PrintOrderWithTDSPrinterName, with the same WMI
                ' fallback when the name is rejected.
                Try

                    report.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                Catch ex As Exception
                    Try
                        ' The query escapes backslashes and single quotes in the configured name
                        ' exactly as in the split blocks, with the same contains-match.
                        Dim searchObj As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                        Dim searchCol As ManagementObjectCollection = searchObj.Get()
                        Dim objItem As ManagementObject
                        For Each objItem In searchCol
                            report.PrintOptions.PrinterName = objItem("name")
                        Next

                    Catch exc As Exception
                    End Try


                End Try

                ' This follows the same copy rule as the split tickets: delivery prints
                ' NumberOfPtintDeliveryInvoice copies, every other type prints one.
                Try
                    ' The test reads the first line of the whole invoice. For example, a delivery
                    ' invoice with NumberOfPtintDeliveryInvoice 2 prints two collated copies of
                    ' the single ticket.
                    If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then

                        report.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                    Else
                        report.PrintToPrinter(1, True, 0, 0)
                    End If
                Finally
                    report.Close()
                    ' Close and Dispose run even if printing throws, and any such exception leaves
                    ' the method from here.
                    report.Dispose()
                End Try

                ' In unsplit mode the collection runs at most once per call, because only one
                ' ticket is built.
                GC.Collect()

                ' dt is disposed only after its single ticket has been sent, and nothing in the
                ' method reads it after this line.
                dt.Dispose()

            End If
        End If


    End Sub


End Class
