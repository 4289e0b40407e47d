Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing.Printing
Imports POSDataAccess
Imports POSDataAccess.PrintCrystalReportDataAcces
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data
Imports System.Web
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing.PrinterSettings
Imports System.Math
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Security
Imports System.Management

Partial Public Class PrintCrystalReport
    ''' <summary>
    ''' Prints the invoice with the highest number from GetMaxInvoice, not one chosen by the caller.
    ''' With SplitCustomerOrder on, it prints one report per distinct sub-category printer, using
    ''' the primary printer when a row has one and otherwise the secondary printer. With it off, the
    ''' whole invoice prints once. nTableNumber of -1 means no table, and CarInformation is handed
    ''' straight to the report parameter.
    ''' </summary>
    Public Shared Sub PrintTheLastInvoiceAutoRepair(ByVal nTableNumber As Object, ByVal PosNo As Object, ByVal CarInformation As Object)
        Dim objInvoice As Invoice = New Invoice()
        Dim nOrderNumber As Integer = 0
        ' dtReport is a single DataTable used by every fetch in this method. Each
        ' Get_LastInvoiceInformation call is handed this same object, and the Rows.Count test
        ' right after the call decides whether a copy is built from what the call put in it.
        Dim dtReport As New DataTable
        ' Every print path assigns this in both arms of its numbering If before it sets the
        ' OrderNumber parameter, so a copy never shows a number carried over from the copy before
        ' it.
        Dim ActualOrderNumberforTWR As Integer = 0
        ' This single number is used for every printer's copy below, so all copies belong to the
        ' same invoice.
        nOrderNumber = POSDataAccess.PrintCrystalReportDataAcces.GetMaxInvoice(r_CompID, r_BranchID)
        ' Assigned only inside the split branch; the unsplit branch at the end never reads it.
        Dim SubCategoryForInvoice As DataTable
        ' In split mode nothing is printed for the invoice as a whole; each copy holds only the
        ' rows fetched for its printer.
        If SharedModule.SplitCustomerOrder Then
            ' Each returned row carries a Sub_Cat_Printer and a Secondary_Printer column. Every
            ' row after the first is compared with the row just before it, so the order in which
            ' this call returns the rows decides which copies are printed.
            SubCategoryForInvoice = SubCategory.GetAll_SubCategoryInformationsFromInvoice(nOrderNumber, PosNo)
            ' An invoice with no sub-category rows prints nothing in split mode; there is no
            ' fallback to the unsplit print.
            If SubCategoryForInvoice.Rows.Count > 0 Then
                ' [sub] is bracketed because Sub is a keyword. Example for the primary-printer
                ' path: rows whose Sub_Cat_Printer values are K, K, B print at row 0 for K. Row 1
                ' is skipped because it equals row 0, and row 2 prints for B, so two copies come
                ' out.
                For [sub] As Integer = 0 To SubCategoryForInvoice.Rows.Count - 1
                    ' A row with a primary printer never reaches the secondary branch, even if it
                    ' also has a secondary printer.
                    If SubCategoryForInvoice.Rows([sub]).Item("Sub_Cat_Printer").ToString <> "" Then
                        ' The first row has no previous row to compare against, so it always
                        ' prints on its primary printer. The filter passes the primary printer
                        ' name with an empty secondary name.
                        If [sub] = 0 Then
                            'Primary
                            POSDataAccess.PrintCrystalReportDataAcces.Get_LastInvoiceInformation(nOrderNumber, dtReport, PosNo, SubCategoryForInvoice.Rows([sub]).Item("Sub_Cat_Printer").ToString, "", -1, 0, r_CompID, r_BranchID)
                            ' The fetch filtered to this printer can come back empty, and then no
                            ' report is built for it. The Rows(0) reads further down depend on
                            ' this test, since they would fail on an empty table.
                            If dtReport.Rows.Count > 0 Then
                                ' rpt starts as an empty ReportDocument and is then replaced by
                                ' whichever typed report the language setting picks. Every
                                ' formula, parameter and print call below acts on that typed
                                ' report.
                                Dim rpt As New ReportDocument()
                                Dim rptdoc As AutoInvoiceCrystal = New AutoInvoiceCrystal()
                                Dim rptdocArabic As AutoInvoiceCrystalArabic = New AutoInvoiceCrystalArabic()

                                ' A value of 1 selects AutoInvoiceCrystal with its labels set from
                                ' ChangeReports. Any other value selects AutoInvoiceCrystalArabic,
                                ' whose captions further down are fixed Arabic strings rather than
                                ' looked-up text.
                                If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                    rptdoc.SetDataSource(dtReport)
                                    ' The formula names set below must match formulas defined in
                                    ' AutoInvoiceCrystal, because each one is reached by name
                                    ' through FormulaFields.
                                    rpt = rptdoc
                                    ' Crystal formula text is a single-quoted string literal. A
                                    ' translated label that contains a single quote ends the
                                    ' literal early and breaks the formula.
                                    rpt.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    rpt.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    rpt.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                                    rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                    rpt.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                                    rpt.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                                    rpt.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                                    rpt.DataDefinition.FormulaFields("lblCarType").Text = "'" & ChangeReports("lblCarType") & "'"
                                Else
                                    rptdocArabic.SetDataSource(dtReport)
                                    rpt = rptdocArabic
                                    rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                End If

                                ' nTableNumber is an Object, so this comparison is late bound; -1
                                ' is the value meaning no table. Only numbering method 0 with a
                                ' real table prints the table number. Every other case asks
                                ' Get_CurrentOrderNumber for the number.
                                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                    ' The Object is converted to Integer on this assignment.
                                    ' Example: with numbering method 0 and table 7, the copy
                                    ' prints 7 as its order number.
                                    ActualOrderNumberforTWR = nTableNumber
                                Else
                                    ' The value Get_CurrentOrderNumber returns for StartTime,
                                    ' company and branch becomes the OrderNumber parameter exactly
                                    ' as returned.
                                    ActualOrderNumberforTWR = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                                    ' settings must have at least 200 entries and entry 199 must
                                    ' convert with CInt, or this line throws. With And both sides
                                    ' are evaluated, so CInt runs twice.
                                    Dim settings() As String = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
                                    If ActualOrderNumberforTWR > CInt(settings(199)) And CInt(settings(199)) <> 0 Then
                                    End If
                                End If

                                ' These parameter names must match the report's parameters
                                ' exactly.
                                rpt.SetParameterValue("OrderNumber", ActualOrderNumberforTWR)
                                ' This only sets the printer name printed on the invoice; the
                                ' target device is chosen further down.
                                rpt.SetParameterValue("PrinterName", SubCategoryForInvoice.Rows([sub]).Item("Sub_Cat_Printer").ToString)
                                ' Every copy receives the same CarInformation. Of the values set
                                ' on a split copy, only the fetched rows and the PrinterName
                                ' parameter depend on the current sub-category row.
                                rpt.SetParameterValue("CarInformation", CarInformation)
                                ' With table numbering, both ShortNameOfTheNumbering and OrderType
                                ' are filled and the row's Order_Type_No is not read.
                                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then


                                    ' For table captions, language 1 passes the ChangeReports text
                                    ' for ParamTableHash and ParamTable. The Arabic layout gets
                                    ' the same two captions as fixed strings.
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                                        rpt.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                                    Else
                                        ' These fixed strings go to the report as written,
                                        ' including their leading and trailing spaces and the
                                        ' colon in the short name.
                                        rpt.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                        rpt.SetParameterValue("OrderType", " طاولة ")
                                    End If
                                Else
                                    ' Outside table numbering the caption names the order type,
                                    ' taken from the first fetched row. The tests run in order and
                                    ' the first match wins.
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        ' Only the first row's Order_Type_No sets the caption for
                                        ' the whole invoice. The comparison is late bound against
                                        ' the OrderType values.
                                        If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                            ' Only the key for the matching type is passed to
                                            ' ChangeReports. Once one test matches, the rest of
                                            ' the chain is not evaluated.
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                                        ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                                        ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                                        ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                                        Else
                                            ' Any order type other than Delivery, Table, TakeAway
                                            ' or Order falls through to the paid-table caption.
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))
                                        End If
                                    Else
                                        ' This is the same five-way choice as the translated
                                        ' branch above, but with fixed Arabic text. An
                                        ' Order_Type_No equal to none of the four named types
                                        ' takes the last Else.
                                        If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                        ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                        ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                        ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                        Else
                                            ' This Else text sits in the same place as the
                                            ' ParamPaidTable key in the translated branch.
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                        End If

                                    End If
                                    ' Outside table numbering, OrderType is blank in both
                                    ' languages. The order type is carried only by
                                    ' ShortNameOfTheNumbering.
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        ' OrderType is set on every path through this method,
                                        ' either by this If or by the table branch, so the report
                                        ' always receives a value for it.
                                        rpt.SetParameterValue("OrderType", "")
                                    Else
                                        rpt.SetParameterValue("OrderType", "")
                                    End If
                                End If
                                ' Setting PrinterName is the step that can throw for a name the
                                ' report does not accept. Everything else has already been set on
                                ' rpt, so the fallback below only changes the device.
                                Try
                                    ' The device is always PrintOrderWithTDSPrinterName, whichever
                                    ' row is printing. The sub-category printer only narrows the
                                    ' rows fetched for the invoice and fills the PrinterName
                                    ' parameter. Every copy in split mode goes to the same
                                    ' physical printer.
                                    rpt.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                                Catch ex As Exception
                                    ' The inner Try keeps a failing WMI query or assignment from
                                    ' leaving the method. Printing below goes ahead whatever
                                    ' happened here.
                                    Try
                                        ' This is the fallback when the configured name is
                                        ' rejected: a WMI search for any installed printer whose
                                        ' name contains it. Backslashes are doubled and single
                                        ' quotes escaped so the name stays inside the WQL string
                                        ' literal.
                                        Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + SharedModule.PrintOrderWithTDSPrinterName.Replace("\", "\\").Replace("'", "\'") + "%'")
                                        ' Get runs the WQL query. The name is matched with LIKE
                                        ' and % on both sides, so a configured name Kitchen also
                                        ' matches an installed printer called Kitchen 2.
                                        Dim searchPrinters As ManagementObjectCollection = query.[Get]()
                                        ' Each match overwrites the last, so with several matches
                                        ' the last one returned wins. With no match the report
                                        ' keeps the printer it already had.
                                        For Each Printer As ManagementObject In searchPrinters
                                            ' Printer("name") reads the WMI Name property. If
                                            ' assigning it throws, the Catch below ends the
                                            ' search, and printing proceeds with the name set up
                                            ' to that point.
                                            rpt.PrintOptions.PrinterName = Printer("name")
                                        Next
                                    Catch exce As Exception

                                    End Try

                                End Try
                                ' Rows(0) is safe here because this block runs only when the fetch
                                ' returned rows. Only the first row's order type decides the copy
                                ' count, whatever the other rows hold.
                                If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                    ' The arguments are copies, collated, start page and end page;
                                    ' 0, 0 prints every page. Delivery orders print
                                    ' NumberOfPtintDeliveryInvoice copies, and every other type
                                    ' prints one.
                                    rpt.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                Else
                                    ' Every order type other than Delivery prints a single
                                    ' collated copy of all pages.
                                    rpt.PrintToPrinter(1, True, 0, 0)
                                End If

                                ' The report is closed and disposed after each print so the report
                                ' engine releases its resources before the next printer's copy is
                                ' built.
                                rpt.Close()
                                rpt.Dispose()
                                GC.Collect()
                                ' The same dtReport object is passed to the next
                                ' Get_LastInvoiceInformation call after this Dispose. The next
                                ' copy works with whatever that call leaves in it.
                                dtReport.Dispose()
                            End If

                        Else
                            ' Later rows print only when their primary printer differs from the
                            ' row just before. This relies on rows arriving grouped by printer. If
                            ' the same printer shows up in two rows that are not next to each
                            ' other, it prints twice. If the previous row had no primary printer,
                            ' the comparison against its empty value always differs, so this row
                            ' prints.
                            If SubCategoryForInvoice.Rows([sub]).Item("Sub_Cat_Printer").ToString <> SubCategoryForInvoice.Rows([sub] - 1).Item("Sub_Cat_Printer").ToString Then
                                'primary
                                POSDataAccess.PrintCrystalReportDataAcces.Get_LastInvoiceInformation(nOrderNumber, dtReport, PosNo, SubCategoryForInvoice.Rows([sub]).Item("Sub_Cat_Printer").ToString, "", -1, 0, r_CompID, r_BranchID)
                                ' This is the same empty-result guard as for the first row: a
                                ' printer with no matching items gets no copy. This row is still
                                ' the previous row for the next comparison.
                                If dtReport.Rows.Count > 0 Then
                                    ' New report objects are built for each printer, so formulas
                                    ' and parameters never carry over from the previous copy.
                                    Dim rpt As New ReportDocument()
                                    ' This path builds the AutoInvoice reports like the others. Its
                                    ' Arabic report gets no formula text.
                                    Dim rptdoc As AutoInvoiceCrystal = New AutoInvoiceCrystal()
                                    Dim rptdocArabic As AutoInvoiceCrystalArabic = New AutoInvoiceCrystalArabic()

                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        rptdoc.SetDataSource(dtReport)
                                        rpt = rptdoc
                                        ' These are the same eight label formulas as in the
                                        ' first-row case, in another order. Each assignment stands
                                        ' alone, so the order changes nothing.
                                        rpt.DataDefinition.FormulaFields("lblCarType").Text = "'" & ChangeReports("lblCarType") & "'"
                                        rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                        rpt.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                                        rpt.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                                        rpt.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                        rpt.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                                        rpt.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                        rpt.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                                    Else
                                        rptdocArabic.SetDataSource(dtReport)
                                        rpt = rptdocArabic
                                    End If


                                    ' And evaluates both sides, so nTableNumber is compared even
                                    ' when the numbering method is not 0. A Nothing nTableNumber
                                    ' converts to 0 in this late-bound test, counts as a real
                                    ' table, and the copy prints order number 0.
                                    If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        ActualOrderNumberforTWR = nTableNumber
                                    Else
                                        ' This runs once per copy, so each split copy asks
                                        ' Get_CurrentOrderNumber again rather than reusing the
                                        ' number fetched for the copy before it.
                                        ActualOrderNumberforTWR = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                                        Dim settings() As String = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
                                        If ActualOrderNumberforTWR > CInt(settings(199)) And CInt(settings(199)) <> 0 Then
                                        End If
                                    End If

                                    ' OrderNumber holds either the table number or the current
                                    ' order number. The two caption parameters set below show
                                    ' which of the two it is.
                                    rpt.SetParameterValue("OrderNumber", ActualOrderNumberforTWR)
                                    ' PrinterName is the current row's Sub_Cat_Printer. The test
                                    ' that led here guarantees it differs from the previous row's
                                    ' value.
                                    rpt.SetParameterValue("PrinterName", SubCategoryForInvoice.Rows([sub]).Item("Sub_Cat_Printer").ToString)
                                    rpt.SetParameterValue("CarInformation", CarInformation)
                                    ' This repeats the numbering test, so table captions go with a
                                    ' table number and order-type captions with a fetched number.
                                    ' Every path through it sets ShortNameOfTheNumbering.
                                    If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                                            rpt.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                                        Else
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                            rpt.SetParameterValue("OrderType", " طاولة ")

                                        End If
                                    Else

                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            ' Order_Type_No comes from the rows fetched for this
                                            ' printer. With the same language and numbering
                                            ' settings, two split copies of one invoice show
                                            ' different captions only if their first rows carry
                                            ' different order types.
                                            If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                                            ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                                            ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                                            ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                                            Else
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))
                                            End If
                                        Else
                                            If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                            ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                            ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                            ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                            Else
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                            End If

                                        End If
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            rpt.SetParameterValue("OrderType", "")
                                        Else
                                            rpt.SetParameterValue("OrderType", "")

                                        End If
                                    End If
                                    Try
                                        rpt.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                                    Catch ex As Exception
                                        Try
                                            ' This uses the same escaping as the first-row case.
                                            ' For a configured name Office\Front the query text
                                            ' carries Office\\Front, so WQL reads the backslash as
                                            ' a literal character.
                                            Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + SharedModule.PrintOrderWithTDSPrinterName.Replace("\", "\\").Replace("'", "\'") + "%'")
                                            Dim searchPrinters As ManagementObjectCollection = query.[Get]()
                                            For Each Printer As ManagementObject In searchPrinters
                                                rpt.PrintOptions.PrinterName = Printer("name")
                                            Next

                                        Catch exce As Exception

                                        End Try
                                    End Try

                                    ' PrintToPrinter is not inside a Try, so an error from it
                                    ' leaves the method and the later rows of the loop are not
                                    ' reached.
                                    If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                        rpt.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                    Else
                                        rpt.PrintToPrinter(1, True, 0, 0)
                                    End If

                                    rpt.Close()
                                    rpt.Dispose()
                                    GC.Collect()
                                    dtReport.Dispose()
                                End If

                            End If
                        End If
                    Else
                        ' A row with neither a primary nor a secondary printer is skipped
                        ' entirely, and nothing prints for its items.
                        If SubCategoryForInvoice.Rows([sub]).Item("Secondary_Printer").ToString <> "" Then
                            ' The first row always prints when it has a secondary printer. The
                            ' filter arguments are reversed here: the primary name is empty and
                            ' the secondary name is passed.
                            If [sub] = 0 Then
                                ' This row's Sub_Cat_Printer is empty in this branch, so only the
                                ' secondary name can narrow the fetch.
                                POSDataAccess.PrintCrystalReportDataAcces.Get_LastInvoiceInformation(nOrderNumber, dtReport, PosNo, "", SubCategoryForInvoice.Rows([sub]).Item("Secondary_Printer").ToString, -1, 0, r_CompID, r_BranchID)
                                ' With no rows for this secondary printer no copy is built. This
                                ' row still serves as the previous row for the next comparison.
                                If dtReport.Rows.Count > 0 Then
                                    Dim rpt As New ReportDocument()
                                    Dim rptdoc As AutoInvoiceCrystal = New AutoInvoiceCrystal()
                                    Dim rptdocArabic As AutoInvoiceCrystalArabic = New AutoInvoiceCrystalArabic()

                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        rptdoc.SetDataSource(dtReport)
                                        rpt = rptdoc
                                        rpt.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                        rpt.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                        rpt.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                                        rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                        rpt.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                                        rpt.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                                        rpt.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                                        rpt.DataDefinition.FormulaFields("lblCarType").Text = "'" & ChangeReports("lblCarType") & "'"
                                    Else
                                        rptdocArabic.SetDataSource(dtReport)
                                        rpt = rptdocArabic
                                        rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                    End If

                                    ' The numbering rule appears in each of the five print paths
                                    ' of this method, so a change to it has to be made in all
                                    ' five.
                                    If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        ActualOrderNumberforTWR = nTableNumber
                                    Else
                                        ActualOrderNumberforTWR = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                                        Dim settings() As String = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
                                        If ActualOrderNumberforTWR > CInt(settings(199)) And CInt(settings(199)) <> 0 Then
                                        End If
                                    End If

                                    rpt.SetParameterValue("OrderNumber", ActualOrderNumberforTWR)
                                    ' In this branch Sub_Cat_Printer is empty for the current row,
                                    ' so the PrinterName parameter receives the secondary printer.
                                    rpt.SetParameterValue("PrinterName", SubCategoryForInvoice.Rows([sub]).Item("Secondary_Printer").ToString)
                                    rpt.SetParameterValue("CarInformation", CarInformation)
                                    ' The caption choice here is the same as in the primary paths;
                                    ' only the fetched rows and the PrinterName value differ.
                                    If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                                            rpt.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                                        Else
                                            rpt.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                            rpt.SetParameterValue("OrderType", " طاولة ")
                                        End If
                                    Else
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                                            ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                                            ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                                            ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                                            Else
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))
                                            End If
                                        Else
                                            If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                            ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                            ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                            ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                            Else
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                            End If
                                        End If
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            rpt.SetParameterValue("OrderType", "")
                                        Else
                                            rpt.SetParameterValue("OrderType", "")
                                        End If
                                    End If
                                    ' The device is again PrintOrderWithTDSPrinterName; the
                                    ' Secondary_Printer value never reaches PrintOptions.
                                    Try
                                        rpt.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                                    Catch ex As Exception
                                        Try
                                            Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + SharedModule.PrintOrderWithTDSPrinterName.Replace("\", "\\").Replace("'", "\'") + "%'")
                                            Dim searchPrinters As ManagementObjectCollection = query.[Get]()
                                            For Each Printer As ManagementObject In searchPrinters
                                                rpt.PrintOptions.PrinterName = Printer("name")
                                            Next
                                        Catch exce As Exception

                                        End Try
                                    End Try

                                    ' The copy count follows the first fetched row's type. A
                                    ' delivery invoice split into three reports prints
                                    ' NumberOfPtintDeliveryInvoice copies of each of the three.
                                    If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                        rpt.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                    Else
                                        rpt.PrintToPrinter(1, True, 0, 0)
                                    End If

                                    rpt.Close()
                                    rpt.Dispose()
                                    GC.Collect()
                                    ' Cleanup ends this copy only. The loop continues, and the
                                    ' next row is still compared with this row's printer columns.
                                    dtReport.Dispose()
                                End If

                            Else
                                ' The comparison uses the previous row's Secondary_Printer. A row
                                ' is skipped only when the row before it went down the secondary
                                ' branch with the same secondary printer.
                                If SubCategoryForInvoice.Rows([sub]).Item("Secondary_Printer").ToString <> SubCategoryForInvoice.Rows([sub] - 1).Item("Secondary_Printer").ToString OrElse SubCategoryForInvoice.Rows([sub] - 1).Item("Sub_Cat_Printer").ToString <> "" Then
                                    ' The secondary printer is passed with an empty primary name,
                                    ' so the rows fetched are those routed to that secondary
                                    ' printer.
                                    POSDataAccess.PrintCrystalReportDataAcces.Get_LastInvoiceInformation(nOrderNumber, dtReport, PosNo, "", SubCategoryForInvoice.Rows([sub]).Item("Secondary_Printer").ToString, -1, 0, r_CompID, r_BranchID)
                                    ' Worked example of the test above: row 0 has primary K and
                                    ' secondary S, and rows 1 and 2 have no primary and secondary
                                    ' S. Row 1 prints because row 0's primary is not empty. Row 2
                                    ' is skipped because row 1 had no primary and the same
                                    ' secondary.
                                    If dtReport.Rows.Count > 0 Then
                                        Dim rpt As New ReportDocument()
                                        Dim rptdoc As AutoInvoiceCrystal = New AutoInvoiceCrystal()
                                        Dim rptdocArabic As AutoInvoiceCrystalArabic = New AutoInvoiceCrystalArabic()

                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            rptdoc.SetDataSource(dtReport)
                                            rpt = rptdoc
                                            rpt.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                            rpt.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                            rpt.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                                            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                            rpt.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                                            rpt.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                                            rpt.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                                            rpt.DataDefinition.FormulaFields("lblCarType").Text = "'" & ChangeReports("lblCarType") & "'"
                                        Else
                                            rptdocArabic.SetDataSource(dtReport)
                                            rpt = rptdocArabic
                                            rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                        End If

                                        If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                            ActualOrderNumberforTWR = nTableNumber
                                        Else
                                            ActualOrderNumberforTWR = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                                            Dim settings() As String = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
                                            If ActualOrderNumberforTWR > CInt(settings(199)) And CInt(settings(199)) <> 0 Then
                                            End If
                                        End If

                                        rpt.SetParameterValue("OrderNumber", ActualOrderNumberforTWR)
                                        ' As in the first-row case, Sub_Cat_Printer is empty here,
                                        ' so PrinterName receives the secondary printer.
                                        rpt.SetParameterValue("PrinterName", SubCategoryForInvoice.Rows([sub]).Item("Secondary_Printer").ToString)
                                        rpt.SetParameterValue("CarInformation", CarInformation)
                                        If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                            If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                                                rpt.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                                            Else
                                                rpt.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                                rpt.SetParameterValue("OrderType", " طاولة ")

                                            End If
                                        Else
                                            If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                                If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                                    rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                                                ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                                    rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                                                ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                                    rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                                                ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                                    rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                                                Else
                                                    rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))
                                                End If
                                            Else
                                                If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                                    rpt.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                                ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                                    rpt.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                                ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                                    rpt.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                                ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                                    rpt.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                                Else
                                                    rpt.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                                End If
                                            End If

                                            If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                                rpt.SetParameterValue("OrderType", "")
                                            Else
                                                rpt.SetParameterValue("OrderType", "")
                                            End If
                                        End If
                                        Try
                                            rpt.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                                        Catch ex As Exception
                                            Try
                                                ' Only the backslash and the single quote are
                                                ' escaped, so a % or _ in the configured name still
                                                ' acts as a LIKE wildcard in this search.
                                                Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + SharedModule.PrintOrderWithTDSPrinterName.Replace("\", "\\").Replace("'", "\'") + "%'")
                                                Dim searchPrinters As ManagementObjectCollection = query.[Get]()
                                                For Each Printer As ManagementObject In searchPrinters
                                                    rpt.PrintOptions.PrinterName = Printer("name")
                                                Next
                                            Catch exce As Exception

                                            End Try
                                        End Try

                                        ' Delivery still gets the configured copy count when the
                                        ' rows were fetched for a secondary printer.
                                        If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                            rpt.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                        Else
                                            rpt.PrintToPrinter(1, True, 0, 0)
                                        End If

                                        rpt.Close()
                                        rpt.Dispose()
                                        GC.Collect()
                                        dtReport.Dispose()
                                    End If


                                End If

                            End If


                        End If


                    End If

                Next
            End If
        Else
            ' Both printer filters are empty, so the whole invoice is fetched for one print.
            POSDataAccess.PrintCrystalReportDataAcces.Get_LastInvoiceInformation(nOrderNumber, dtReport, PosNo, "", "", -1, 0, r_CompID, r_BranchID)
            ' If the latest invoice returns no rows, nothing is printed and no error is raised.
            If dtReport.Rows.Count > 0 Then
                ' This path builds a single report for the whole invoice, so the loop-and-compare
                ' logic above plays no part here.
                Dim rpt As New ReportDocument()
                Dim rptdoc As AutoInvoiceCrystal = New AutoInvoiceCrystal()
                Dim rptdocArabic As AutoInvoiceCrystalArabic = New AutoInvoiceCrystalArabic()

                If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                    rptdoc.SetDataSource(dtReport)
                    rpt = rptdoc
                    ' Under language 1 all eight label formulas are set here, just as in every
                    ' split path.
                    rpt.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                    rpt.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                    rpt.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                    rpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    rpt.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                    rpt.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                    rpt.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                    rpt.DataDefinition.FormulaFields("lblCarType").Text = "'" & ChangeReports("lblCarType") & "'"
                Else
                    rptdocArabic.SetDataSource(dtReport)
                    rpt = rptdocArabic
                End If

                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                    ActualOrderNumberforTWR = nTableNumber
                Else
                    ActualOrderNumberforTWR = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                    Dim settings() As String = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
                    If ActualOrderNumberforTWR > CInt(settings(199)) And CInt(settings(199)) <> 0 Then
                    End If
                End If

                ' OrderNumber is resolved once here, since this path prints only one report.
                rpt.SetParameterValue("OrderNumber", ActualOrderNumberforTWR)
                ' Without a split there is no target printer name, so a single space is printed in
                ' its place.
                rpt.SetParameterValue("PrinterName", " ")
                ' CarInformation goes in unchanged, as in split mode.
                rpt.SetParameterValue("CarInformation", CarInformation)
                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                        rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                        rpt.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                    Else
                        rpt.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                        rpt.SetParameterValue("OrderType", " طاولة ")
                    End If
                Else
                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                        ' As in split mode, only the first row's Order_Type_No picks the caption,
                        ' even though this table holds every row of the invoice.
                        If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                            rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                        ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                            rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                        ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                            rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                        ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                            rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                        Else
                            rpt.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))
                        End If
                    Else
                        If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                            rpt.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                        ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                            rpt.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                        ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                            rpt.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                        ElseIf dtReport.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                            rpt.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                        Else
                            rpt.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                        End If

                    End If
                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                        rpt.SetParameterValue("OrderType", "")
                    Else
                        rpt.SetParameterValue("OrderType", "")
                    End If
                End If
                ' The device choice and WMI fallback are the same as in split mode.
                Try
                    rpt.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                Catch ex As Exception
                    Try
                        Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + SharedModule.PrintOrderWithTDSPrinterName.Replace("\", "\\").Replace("'", "\'") + "%'")
                        Dim searchPrinters As ManagementObjectCollection = query.[Get]()
                        For Each Printer As ManagementObject In searchPrinters
                            rpt.PrintOptions.PrinterName = Printer("name")
                        Next
                    Catch exce As Exception

                    End Try
                End Try

                ' Delivery orders get the configured number of copies, every page.
                If dtReport.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                    rpt.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                Else
                    rpt.PrintToPrinter(1, True, 0, 0)
                End If

                ' After this cleanup the method ends; no later step reads rpt or dtReport.
                rpt.Close()
                rpt.Dispose()
                GC.Collect()
                dtReport.Dispose()
            End If


        End If
    End Sub

End Class
