' Prints the most recent invoice on the auto-repair Crystal Reports layout, as one slip or as
' several slips grouped by printer. It takes the invoice number from GetMaxInvoice, loads that
' invoice's rows into a DataTable and binds them to InvoiceCrystal.rpt or
' InvoiceCrystalArabic.rpt. It then fills the report parameters for order number, printer name,
' car information and numbering labels, and sends the report to the device named by
' PrintOrderWithTDSPrinterName. When SplitCustomerOrder is False, one report covers the whole
' invoice. Otherwise the invoice's sub-category rows are walked in order, and a separate report is
' printed each time the Sub_Cat_Printer or Secondary_Printer value changes from the previous row,
' with the query filtered to that printer. Company, branch, language, numbering and printer
' settings are read from values not declared in this method, so they must be loaded before it
' runs.
Imports System.Drawing.Printing
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions
Imports Newtonsoft.Json
Imports System.Web
Imports QRCoder
Imports System.Drawing.Imaging
Imports Newtonsoft.Json.Linq
Imports POSDataAccess
Partial Public Class PrintCrystalReport
    ''' <summary>
    ''' The parameters are untyped, so they arrive as Object and are compared late-bound. An
    ''' nTableNumber of -1 means no table: only a value other than -1, together with
    ''' OrderNumberingMethod 0, makes the table number the printed order number and selects the
    ''' table labels. PosNo is passed to every data query as a filter, and CarInformation goes
    ''' unchanged into the report parameter of the same name.
    ''' </summary>
    Public Shared Sub PrintTheLastInvoiceAutoRepair1111(nTableNumber, PosNo, CarInformation)
        Dim LastInoivce As New Invoice
        Dim InvoiceNumber As Integer = 0
        ' In the split branch this single DataTable is handed to Get_LastInvoiceInformation once
        ' per printer group, so each slip works on whatever that call leaves in it for the current
        ' group.
        Dim dt As New DataTable
        Dim OrderNumber As Integer = 0
        Dim SubCategorytable As DataTable
        ' The invoice printed is whichever number GetMaxInvoice returns for r_CompID and
        ' r_BranchID when this runs. The invoice to be printed must already be stored under that
        ' company and branch before the call.
        InvoiceNumber = PrintCrystalReportDataAcces.GetMaxInvoice(r_CompID, r_BranchID)
        ' False prints one report for the whole invoice. True splits the invoice into one report
        ' per printer group found in the sub-category table.
        If SplitCustomerOrder = False Then

            ' Both printer filter arguments are empty here. The split branch instead passes a
            ' Sub_Cat_Printer or Secondary_Printer name to narrow the rows to one group.
            PrintCrystalReportDataAcces.Get_LastInvoiceInformation(InvoiceNumber, dt, PosNo, "", "", -1, 0, r_CompID, r_BranchID)
            ' With no rows nothing is printed and no report is loaded. The label and copy-count
            ' code further down reads dt.Rows(0), which is why it sits inside this check.
            If dt.Rows.Count > 0 Then
                Dim crReportDocument As ReportDocument
                crReportDocument = New ReportDocument
                ' A value of 1 loads the layout that is paired with the English labels set below.
                ' Any other value, including 0, loads the Arabic layout and the Arabic label
                ' strings.
                If PrintOrderWithTDSLanguage = 1 Then
                    ' The path is relative, so it is resolved against the process's current
                    ' directory, and the Rpt folder has to be reachable from there at print time.
                    crReportDocument.Load("Rpt\AutoRepair\InvoiceCrystal.rpt", OpenReportMethod.OpenReportByDefault)
                Else
                    crReportDocument.Load("Rpt\AutoRepair\InvoiceCrystalArabic.rpt", OpenReportMethod.OpenReportByDefault)
                End If
                ' If VerifyDatabase throws, the SetDataSource inside the Try is skipped, so the
                ' Catch binds the table instead. Either way the report ends up bound to dt, and a
                ' verification failure never stops printing.
                Try
                    crReportDocument.VerifyDatabase()
                    crReportDocument.SetDataSource(dt)
                Catch ex As Exception

                    crReportDocument.SetDataSource(dt)
                End Try
                ' For example, with OrderNumberingMethod 0 and nTableNumber 7, the slip shows 7
                ' and the table labels. With nTableNumber -1, or any other numbering method, the
                ' number comes from Get_CurrentOrderNumber. And does not short-circuit here, so
                ' both sides are evaluated every time.
                If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                    OrderNumber = nTableNumber
                Else
                    ' The current order number is looked up by StartTime plus company and branch,
                    ' so it depends on StartTime having been set earlier in the session.
                    OrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                    Dim settingsvalues As String() = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)
                    If OrderNumber > CInt(settingsvalues(199)) And CInt(settingsvalues(199)) <> 0 Then
                    End If
                End If
                ' These parameter names must exist in both .rpt files, because the same calls are
                ' made whichever language file was loaded.
                crReportDocument.SetParameterValue("OrderNumber", OrderNumber)
                ' This report parameter is separate from PrintOptions.PrinterName, which is set
                ' further down and picks the physical device. The unsplit slip has no printer
                ' group, so a single space is passed.
                crReportDocument.SetParameterValue("PrinterName", " ")
                crReportDocument.SetParameterValue("CarInformation", CarInformation)
                ' In table mode, ShortNameOfTheNumbering and OrderType both carry table wording.
                ' Otherwise the order type from the data picks the label and OrderType is left
                ' blank.
                If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                    If PrintOrderWithTDSLanguage = 1 Then
                        crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                        crReportDocument.SetParameterValue("OrderType", " Table ")
                    Else
                        crReportDocument.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                        crReportDocument.SetParameterValue("OrderType", " طاولة ")
                    End If
                Else
                    If PrintOrderWithTDSLanguage = 1 Then

                        ' The label comes only from the first row's Order_Type_No, which assumes
                        ' all rows of one invoice share an order type. For example, a Delivery
                        ' value yields " Delivery ". Leading and trailing spaces are part of the
                        ' text passed to the report.
                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")

                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then
                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")

                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")

                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then
                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " Order ")
                        Else
                            ' Any Order_Type_No that matches none of the four OrderType members
                            ' lands here, so an unexpected value still prints a label rather than
                            ' leaving the parameter unset.
                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")

                        End If
                    Else
                        ' This is the same mapping as the English block, in the same order, using
                        ' Arabic label strings for each order type and the same fallback for
                        ' unmatched values.
                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")

                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then
                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")

                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " سفري ")

                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then
                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                        Else
                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                        End If
                    End If
                    ' Outside table mode, both languages pass an empty OrderType, because the
                    ' order type is already shown through ShortNameOfTheNumbering.
                    If PrintOrderWithTDSLanguage = 1 Then
                        crReportDocument.SetParameterValue("OrderType", "")
                    Else
                        crReportDocument.SetParameterValue("OrderType", "")

                    End If

                End If
                ' An exact name is tried first. If assigning it throws, WMI is asked for installed
                ' printers whose name contains the configured text, and that match is assigned
                ' instead. If the query fails or finds nothing, the inner Catch or the empty loop
                ' leaves the report on the printer it was loaded with.
                Try
                    crReportDocument.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                Catch ex As Exception
                    Try
                        ' Backslashes are doubled and single quotes escaped so the name survives
                        ' inside a WQL string literal. For example, \\srv\Shop becomes
                        ' \\\\srv\\Shop inside the LIKE pattern, and the surrounding % signs allow
                        ' a partial match.
                        Dim objOPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                        Dim objOCollection As ManagementObjectCollection = objOPrinters.Get()
                        ' Each match overwrites the previous assignment, so when several installed
                        ' printers contain the name, the last one returned by WMI is used.
                        For Each objOPrinter As ManagementObject In objOCollection
                            crReportDocument.PrintOptions.PrinterName = objOPrinter("name")
                        Next
                    Catch ex2 As Exception

                    End Try

                End Try

                ' The arguments are copies, collated, start page and end page. A delivery with
                ' NumberOfPtintDeliveryInvoice set to 2 prints two collated copies of every page.
                If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                    crReportDocument.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)

                Else
                    crReportDocument.PrintToPrinter(1, True, 0, 0)
                End If

                ' The report is closed and disposed right after printing, so the next report
                ' created in this method starts from a fresh ReportDocument rather than reusing
                ' this one.
                crReportDocument.Close()
                crReportDocument.Dispose()
                GC.Collect()
                dt.Dispose()
            End If
        Else
            ' Printing is grouped by comparing each row with the row just before it, so equal
            ' printers are merged only when they are adjacent. For example, Sub_Cat_Printer values
            ' A, A, B, A produce three slips, A then B then A, and printer A receives two.
            SubCategorytable = SubCategory.GetAll_SubCategoryInformationsFromInvoice(InvoiceNumber, PosNo)
            If SubCategorytable.Rows.Count > 0 Then
                ' The index i is needed, not just each row, because every row after the first is
                ' compared with row i - 1 to decide whether a new slip starts.
                For i As Integer = 0 To SubCategorytable.Rows.Count - 1
                    ' Sub_Cat_Printer takes priority. Secondary_Printer is consulted only when
                    ' Sub_Cat_Printer is empty, and a row with both empty produces no slip.
                    If SubCategorytable.Rows(i)("Sub_Cat_Printer").ToString <> "" Then
                        ' The first row has no predecessor to compare with, so it always opens a
                        ' group and prints, provided the filtered query returns rows.
                        If i = 0 Then
                            ' The row's Sub_Cat_Printer is passed as the fourth argument, so dt
                            ' holds only the invoice rows meant for that printer rather than the
                            ' whole invoice.
                            PrintCrystalReportDataAcces.Get_LastInvoiceInformation(InvoiceNumber, dt, PosNo, SubCategorytable.Rows(i)("Sub_Cat_Printer").ToString, "", -1, 0, r_CompID, r_BranchID)
                            If dt.Rows.Count > 0 Then
                                Dim crReportDocument As ReportDocument
                                crReportDocument = New ReportDocument
                                If PrintOrderWithTDSLanguage = 1 Then
                                    crReportDocument.Load("Rpt\AutoRepair\InvoiceCrystal.rpt", OpenReportMethod.OpenReportByDefault)
                                Else
                                    crReportDocument.Load("Rpt\AutoRepair\InvoiceCrystalArabic.rpt", OpenReportMethod.OpenReportByDefault)
                                End If
                                ' Binding, order numbering and labels repeat the unsplit path. The
                                ' differences are the printer filter used to fill dt and the
                                ' PrinterName parameter.
                                Try
                                    crReportDocument.VerifyDatabase()
                                    crReportDocument.SetDataSource(dt)
                                Catch ex As Exception

                                    crReportDocument.SetDataSource(dt)
                                End Try
                                ' The order number is recomputed for every slip. Outside table
                                ' mode, each slip therefore calls Get_CurrentOrderNumber again and
                                ' shows whatever it returns at that moment.
                                If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                    OrderNumber = nTableNumber
                                Else
                                    OrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                                    Dim settingsvalues As String() = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)
                                    If OrderNumber > CInt(settingsvalues(199)) And CInt(settingsvalues(199)) <> 0 Then
                                    End If
                                End If
                                crReportDocument.SetParameterValue("OrderNumber", OrderNumber)
                                ' Here the report parameter carries the group's Sub_Cat_Printer
                                ' name instead of the blank used for the unsplit invoice.
                                crReportDocument.SetParameterValue("PrinterName", SubCategorytable.Rows(i)("Sub_Cat_Printer").ToString)
                                crReportDocument.SetParameterValue("CarInformation", CarInformation)
                                ' The table or order-type labels are again driven by nTableNumber
                                ' and by row 0 of the filtered dt. A group whose first row has a
                                ' different order type therefore gets that type's label.
                                If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                    If PrintOrderWithTDSLanguage = 1 Then
                                        crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                                        crReportDocument.SetParameterValue("OrderType", " Table ")
                                    Else
                                        crReportDocument.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                        crReportDocument.SetParameterValue("OrderType", " طاولة ")
                                    End If
                                Else
                                    If PrintOrderWithTDSLanguage = 1 Then

                                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " Order ")
                                        Else
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")

                                        End If
                                    Else
                                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " سفري ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                        Else
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                                        End If

                                    End If

                                    If PrintOrderWithTDSLanguage = 1 Then
                                        crReportDocument.SetParameterValue("OrderType", "")
                                    Else
                                        crReportDocument.SetParameterValue("OrderType", "")
                                    End If

                                End If
                                Try
                                    ' The physical device is chosen exactly as in the unsplit
                                    ' path. Sub_Cat_Printer only filters the rows and fills the
                                    ' PrinterName parameter; it is not passed to PrintOptions.
                                    crReportDocument.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                                Catch ex As Exception
                                    Try
                                        Dim objOPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                        Dim objOCollection As ManagementObjectCollection = objOPrinters.Get()
                                        For Each objOPrinter As ManagementObject In objOCollection
                                            crReportDocument.PrintOptions.PrinterName = objOPrinter("name")
                                        Next
                                    Catch ex2 As Exception

                                    End Try
                                End Try

                                ' Copies are decided per slip. A delivery invoice split into three
                                ' groups, with NumberOfPtintDeliveryInvoice set to 2, prints two
                                ' copies of each of the three slips, six in all.
                                If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                                    crReportDocument.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)

                                Else
                                    crReportDocument.PrintToPrinter(1, True, 0, 0)
                                End If

                                ' Each group's report is released before the loop moves on, so at
                                ' most one ReportDocument is open at a time while the groups are
                                ' printed.
                                crReportDocument.Close()
                                crReportDocument.Dispose()
                                GC.Collect()
                                dt.Dispose()
                            End If
                        Else
                            ' A slip is printed only when this row's Sub_Cat_Printer differs from
                            ' the previous row's. If the previous row was routed by
                            ' Secondary_Printer, its Sub_Cat_Printer is empty, so a non-empty
                            ' value here always differs and starts a new slip.
                            If SubCategorytable.Rows(i)("Sub_Cat_Printer").ToString <> SubCategorytable.Rows(i - 1)("Sub_Cat_Printer").ToString Then
                                ' The filter uses the current row's printer, so the slip covers
                                ' every invoice row the data layer returns for that printer, not
                                ' just this run of adjacent rows.
                                PrintCrystalReportDataAcces.Get_LastInvoiceInformation(InvoiceNumber, dt, PosNo, SubCategorytable.Rows(i)("Sub_Cat_Printer").ToString, "", -1, 0, r_CompID, r_BranchID)
                                ' An empty result skips this group silently and the loop continues
                                ' with the next sub-category row.
                                If dt.Rows.Count > 0 Then
                                    Dim crReportDocument As ReportDocument
                                    crReportDocument = New ReportDocument
                                    If PrintOrderWithTDSLanguage = 1 Then
                                        crReportDocument.Load("Rpt\AutoRepair\InvoiceCrystal.rpt", OpenReportMethod.OpenReportByDefault)
                                    Else
                                        crReportDocument.Load("Rpt\AutoRepair\InvoiceCrystalArabic.rpt", OpenReportMethod.OpenReportByDefault)
                                    End If
                                    Try
                                        crReportDocument.VerifyDatabase()
                                        crReportDocument.SetDataSource(dt)
                                    Catch ex As Exception

                                        crReportDocument.SetDataSource(dt)
                                    End Try
                                    If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        OrderNumber = nTableNumber
                                    Else
                                        OrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                                        Dim settingsvalues As String() = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)
                                        If OrderNumber > CInt(settingsvalues(199)) And CInt(settingsvalues(199)) <> 0 Then
                                        End If
                                    End If
                                    crReportDocument.SetParameterValue("OrderNumber", OrderNumber)
                                    ' The PrinterName parameter again takes the current row's
                                    ' Sub_Cat_Printer, matching the filter used to fill dt for
                                    ' this group.
                                    crReportDocument.SetParameterValue("PrinterName", SubCategorytable.Rows(i)("Sub_Cat_Printer").ToString)
                                    crReportDocument.SetParameterValue("CarInformation", CarInformation)
                                    If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        If PrintOrderWithTDSLanguage = 1 Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                                            crReportDocument.SetParameterValue("OrderType", " Table ")
                                        Else
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                            crReportDocument.SetParameterValue("OrderType", " طاولة ")
                                        End If
                                    Else
                                        If PrintOrderWithTDSLanguage = 1 Then

                                            If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " Order ")
                                            Else
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")

                                            End If
                                        Else
                                            If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " سفري ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                            Else
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                                            End If

                                        End If

                                        If PrintOrderWithTDSLanguage = 1 Then
                                            crReportDocument.SetParameterValue("OrderType", "")
                                        Else
                                            crReportDocument.SetParameterValue("OrderType", "")
                                        End If

                                    End If
                                    ' The device choice is the same fallback used for every slip:
                                    ' exact name first, then a WMI partial-name match.
                                    Try
                                        crReportDocument.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                                    Catch ex As Exception
                                        Try
                                            Dim objOPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                            Dim objOCollection As ManagementObjectCollection = objOPrinters.Get()
                                            For Each objOPrinter As ManagementObject In objOCollection
                                                crReportDocument.PrintOptions.PrinterName = objOPrinter("name")
                                            Next
                                        Catch ex2 As Exception

                                        End Try
                                    End Try

                                    ' The copies and page range here match the other slips:
                                    ' delivery count or 1, every page.
                                    If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                                        crReportDocument.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)

                                    Else
                                        crReportDocument.PrintToPrinter(1, True, 0, 0)
                                    End If
                                    ' The report and dt are released before the next loop
                                    ' iteration, which may load a new report for another group.
                                    crReportDocument.Close()
                                    crReportDocument.Dispose()
                                    GC.Collect()
                                    dt.Dispose()
                                End If
                            End If
                        End If
                    ElseIf SubCategorytable.Rows(i)("Secondary_Printer").ToString <> "" Then
                        ' For example, rows with (Sub_Cat_Printer, Secondary_Printer) values ("",
                        ' "Bar"), ("", "Bar"), ("Grill", ""), ("", "Bar") print Bar at row 0, skip
                        ' row 1, print Grill at row 2, and print Bar again at row 3, because row 2
                        ' was routed by its sub-category printer.
                        If i = 0 Then
                            ' The secondary printer is passed as the fifth argument, with the
                            ' fourth left empty, so the data layer filters on the secondary
                            ' printer rather than the sub-category printer.
                            PrintCrystalReportDataAcces.Get_LastInvoiceInformation(InvoiceNumber, dt, PosNo, "", SubCategorytable.Rows(i)("Secondary_Printer").ToString, -1, 0, r_CompID, r_BranchID)
                            If dt.Rows.Count > 0 Then
                                Dim crReportDocument As ReportDocument
                                crReportDocument = New ReportDocument
                                If PrintOrderWithTDSLanguage = 1 Then
                                    crReportDocument.Load("Rpt\AutoRepair\InvoiceCrystal.rpt", OpenReportMethod.OpenReportByDefault)
                                Else
                                    crReportDocument.Load("Rpt\AutoRepair\InvoiceCrystalArabic.rpt", OpenReportMethod.OpenReportByDefault)
                                End If
                                Try
                                    crReportDocument.VerifyDatabase()
                                    crReportDocument.SetDataSource(dt)
                                Catch ex As Exception

                                    crReportDocument.SetDataSource(dt)
                                End Try
                                ' Order numbering follows the same rule as the other slips: the
                                ' table number in table mode, otherwise a fresh
                                ' Get_CurrentOrderNumber lookup.
                                If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                    OrderNumber = nTableNumber
                                Else
                                    OrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                                    Dim settingsvalues As String() = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)
                                    If OrderNumber > CInt(settingsvalues(199)) And CInt(settingsvalues(199)) <> 0 Then
                                    End If
                                End If
                                crReportDocument.SetParameterValue("OrderNumber", OrderNumber)
                                crReportDocument.SetParameterValue("PrinterName", SubCategorytable.Rows(i)("Sub_Cat_Printer").ToString)
                                crReportDocument.SetParameterValue("CarInformation", CarInformation)
                                If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                    If PrintOrderWithTDSLanguage = 1 Then
                                        crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                                        crReportDocument.SetParameterValue("OrderType", " Table ")
                                    Else
                                        crReportDocument.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                        crReportDocument.SetParameterValue("OrderType", " طاولة ")
                                    End If
                                Else
                                    If PrintOrderWithTDSLanguage = 1 Then

                                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " Order ")
                                        Else
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")

                                        End If
                                    Else
                                        If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " سفري ")

                                        ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                        Else
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                                        End If

                                    End If

                                    If PrintOrderWithTDSLanguage = 1 Then
                                        crReportDocument.SetParameterValue("OrderType", "")
                                    Else
                                        crReportDocument.SetParameterValue("OrderType", "")
                                    End If

                                End If
                                ' The printer fallback here is the same as elsewhere. The
                                ' secondary printer name only filters the rows and never reaches
                                ' PrintOptions.
                                Try
                                    crReportDocument.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                                Catch ex As Exception
                                    Try
                                        Dim objOPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                        Dim objOCollection As ManagementObjectCollection = objOPrinters.Get()
                                        For Each objOPrinter As ManagementObject In objOCollection
                                            crReportDocument.PrintOptions.PrinterName = objOPrinter("name")
                                        Next
                                    Catch ex2 As Exception

                                    End Try
                                End Try

                                ' The copy count again depends only on row 0 of this group's
                                ' filtered data: NumberOfPtintDeliveryInvoice for delivery, one
                                ' copy otherwise.
                                If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                                    crReportDocument.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)

                                Else
                                    crReportDocument.PrintToPrinter(1, True, 0, 0)
                                End If

                                ' This first-row secondary slip is released the same way, before
                                ' the loop moves to row 1.
                                crReportDocument.Close()
                                crReportDocument.Dispose()
                                GC.Collect()
                                dt.Dispose()
                            End If
                        Else
                            ' This compares with the previous row's secondary printer, unless
                            ' that row was routed by its sub-category printer. Only consecutive
                            ' equal secondary printers are merged.
                            If SubCategorytable.Rows(i - 1)("Sub_Cat_Printer").ToString <> "" OrElse SubCategorytable.Rows(i)("Secondary_Printer").ToString <> SubCategorytable.Rows(i - 1)("Secondary_Printer").ToString Then
                                ' The fifth argument again carries the secondary printer, so this
                                ' group's rows are those the data layer matches on
                                ' Secondary_Printer for the current row.
                                PrintCrystalReportDataAcces.Get_LastInvoiceInformation(InvoiceNumber, dt, PosNo, "", SubCategorytable.Rows(i)("Secondary_Printer").ToString, -1, 0, r_CompID, r_BranchID)
                                ' If the filtered query returns nothing, this group is skipped,
                                ' and the next row is still compared against this row as its
                                ' predecessor.
                                If dt.Rows.Count > 0 Then
                                    Dim crReportDocument As ReportDocument
                                    crReportDocument = New ReportDocument
                                    If PrintOrderWithTDSLanguage = 1 Then
                                        crReportDocument.Load("Rpt\AutoRepair\InvoiceCrystal.rpt", OpenReportMethod.OpenReportByDefault)
                                    Else
                                        crReportDocument.Load("Rpt\AutoRepair\InvoiceCrystalArabic.rpt", OpenReportMethod.OpenReportByDefault)
                                    End If
                                    Try
                                        crReportDocument.VerifyDatabase()
                                        crReportDocument.SetDataSource(dt)
                                    Catch ex As Exception

                                        crReportDocument.SetDataSource(dt)
                                    End Try
                                    ' The order number is recomputed here exactly as for the other
                                    ' slips, so split slips do not share one value computed up
                                    ' front.
                                    If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        OrderNumber = nTableNumber
                                    Else
                                        OrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                                        Dim settingsvalues As String() = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)
                                        If OrderNumber > CInt(settingsvalues(199)) And CInt(settingsvalues(199)) <> 0 Then
                                        End If
                                    End If
                                    crReportDocument.SetParameterValue("OrderNumber", OrderNumber)
                                    crReportDocument.SetParameterValue("PrinterName", SubCategorytable.Rows(i)("Sub_Cat_Printer").ToString)
                                    crReportDocument.SetParameterValue("CarInformation", CarInformation)
                                    If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        If PrintOrderWithTDSLanguage = 1 Then
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                                            crReportDocument.SetParameterValue("OrderType", " Table ")
                                        Else
                                            crReportDocument.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                            crReportDocument.SetParameterValue("OrderType", " طاولة ")
                                        End If
                                    Else
                                        If PrintOrderWithTDSLanguage = 1 Then

                                            If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " Order ")
                                            Else
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")

                                            End If
                                        Else
                                            If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Table Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " سفري ")

                                            ElseIf dt.Rows(0)("Order_Type_No") = OrderType.Order Then
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                            Else
                                                crReportDocument.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                                            End If

                                        End If

                                        If PrintOrderWithTDSLanguage = 1 Then
                                            crReportDocument.SetParameterValue("OrderType", "")
                                        Else
                                            crReportDocument.SetParameterValue("OrderType", "")
                                        End If

                                    End If
                                    ' The device is selected by the same exact-then-partial name
                                    ' lookup on PrintOrderWithTDSPrinterName.
                                    Try
                                        crReportDocument.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                                    Catch ex As Exception
                                        Try
                                            Dim objOPrinters As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                            Dim objOCollection As ManagementObjectCollection = objOPrinters.Get()
                                            For Each objOPrinter As ManagementObject In objOCollection
                                                crReportDocument.PrintOptions.PrinterName = objOPrinter("name")
                                            Next
                                        Catch ex2 As Exception

                                        End Try
                                    End Try

                                    ' Delivery orders print the configured number of copies. Other
                                    ' order types print one copy of every page.
                                    If dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                                        crReportDocument.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)

                                    Else
                                        crReportDocument.PrintToPrinter(1, True, 0, 0)
                                    End If

                                    ' This is the last release point in the loop. Each slip's
                                    ' report is closed and disposed before the next row is
                                    ' examined.
                                    crReportDocument.Close()
                                    crReportDocument.Dispose()
                                    GC.Collect()
                                    dt.Dispose()
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        End If

    End Sub

End Class
