Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Management
Imports POSDataAccess.PrintCrystalReportDataAcces

Partial Public Class PrintCrystalReport
    ''' <summary>
    ''' Prints the invoice returned by GetMaxInvoice for point PosNo as one or more tickets.
    ''' nTableNumber is -1 when there is no table. CarInformation goes to the report unchanged
    ''' as the CarInformation parameter. The parameters have no declared type, so comparisons on
    ''' them are late-bound. The four per-printer blocks and the unsplit block are copies of
    ''' each other. A change to report loading, labels, printer choice or copy count has to be
    ''' made in all five.
    ''' </summary>
    Public Shared Sub PrintTheLastInvoiceReporAutoRepairt1111(ByVal nTableNumber, ByVal PosNo, ByVal CarInformation)
        Dim InvoiceBuissness As New POSBuissnes.Invoice
        Dim nMaxInvoice As Integer = 0
        ' One DataTable instance serves the whole call. It is handed to Get_LastInvoiceInformation
        ' before every ticket, and whatever rows it holds afterwards become that ticket's data
        ' source and the source of the order type read through Rows(0).
        Dim InvoicesReportInformations As New DataTable
        ' Declared once for the call, but every numbering If below assigns it on both branches
        ' before it reaches the report. A ticket therefore never keeps the previous ticket's
        ' number without computing it again.
        Dim nOrderNumber As Integer = 0
        ' The invoice number is read once, so every ticket of this call prints the same
        ' invoice.
        nMaxInvoice = GetMaxInvoice(r_CompID, r_BranchID)
        ' With splitting on, tickets are printed per sub-category printer. With it off, a
        ' single ticket covers the whole invoice.
        If SharedModule.SplitCustomerOrder = True Then

            ' The number of tickets depends on the row order, because each row is compared
            ' only with the one before it.
            Dim dtSubCategory As DataTable = SubCategory.GetAll_SubCategoryInformationsFromInvoice(nMaxInvoice, PosNo)

            ' When no sub-category rows come back, nothing is printed at all. There is no
            ' fallback to the single-ticket path below.
            If dtSubCategory.Rows.Count > 0 Then

                ' Rows are visited in the order the query returns them. The Else branches read row
                ' i - 1, so row 0 takes its own i = 0 path in both the primary and the secondary
                ' branch. A table with a single row only ever runs those i = 0 paths.
                For i As Integer = 0 To dtSubCategory.Rows.Count - 1
                    ' A non-empty primary printer takes precedence, and the secondary printer
                    ' is only read when the primary is empty. A row with both empty prints
                    ' nothing.
                    If dtSubCategory.Rows(i)("Sub_Cat_Printer").ToString <> "" Then

                        ' The first row has no previous row to compare with, so it prints
                        ' whenever its printer is set. Later rows go through the duplicate
                        ' check in the Else branch.
                        If i = 0 Then

                            ' Declared inside the block, so each Get_LastInvoiceInformation call
                            ' receives a fresh 0 for this argument.
                            Dim nTotalItem As Integer = 0
                            ' The primary printer goes in the fourth argument and the fifth
                            ' stays empty, so each call names exactly one printer.
                            Get_LastInvoiceInformation(nMaxInvoice, InvoicesReportInformations, PosNo, dtSubCategory.Rows(i)("Sub_Cat_Printer").ToString, "", -1, nTotalItem, r_CompID, r_BranchID)
                            ' An empty result skips this printer's ticket without error.
                            ' Rows(0) is read below only after this check.
                            If InvoicesReportInformations.Rows.Count > 0 Then

                                ' Each ticket builds its own ReportDocument, so parameters set
                                ' for one printer do not carry into the next.
                                Dim Crp_Invoices As New ReportDocument
                                ' Only this block wraps the report work in Try/Finally. Close and
                                ' Dispose therefore run even when Load, SetDataSource, a parameter
                                ' or PrintToPrinter throws, and the exception still leaves the sub
                                ' after Finally. The other per-printer blocks and the unsplit path
                                ' call Close and Dispose inline after printing instead.
                                Try

                                ' A value of 1 selects the English report; any other value
                                ' selects the Arabic one. The paths are relative, so they
                                ' resolve against the process's current directory. A missing
                                ' file makes Load throw, and nothing here catches that.
                                If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                    Crp_Invoices.Load("Rpt\AutoRepair\InvoiceCrystal.rpt", OpenReportMethod.OpenReportByDefault)
                                Else
                                    Crp_Invoices.Load("Rpt\AutoRepair\InvoiceCrystalArabic.rpt", OpenReportMethod.OpenReportByDefault)

                                End If
                                ' If VerifyDatabase or the first SetDataSource throws,
                                ' SetDataSource is tried once more. An exception from that
                                ' second attempt is not caught and ends the whole call,
                                ' including any remaining printers.
                                Try
                                    Crp_Invoices.VerifyDatabase()
                                    Crp_Invoices.SetDataSource(InvoicesReportInformations)
                                Catch ex As Exception
                                    Crp_Invoices.SetDataSource(InvoicesReportInformations)
                                End Try
                                ' The table number replaces the order number only when
                                ' numbering is by table (method 0) and a table was given. -1
                                ' means no table. `And` evaluates both sides, so nTableNumber
                                ' is compared even when the method is not 0.
                                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                    ' nTableNumber is an untyped Object, so this assignment
                                    ' converts it to Integer by the usual VB rules. Example: 7 or
                                    ' "7" gives 7, and a fractional 2.5 rounds to even and gives
                                    ' 2. A value that cannot convert throws InvalidCastException
                                    ' and ends the call.
                                    nOrderNumber = (nTableNumber)
                                Else
                                    ' Without table numbering, the number comes from
                                    ' Get_CurrentOrderNumber for SharedModule.StartTime. It is
                                    ' read again for every ticket of this call.
                                    nOrderNumber = Get_CurrentOrderNumber(SharedModule.StartTime, r_CompID, r_BranchID)
                                    ' GetAllSettings is called again for each ticket. Entry 199
                                    ' must exist and convert with CInt, so the array needs at
                                    ' least 200 entries and that entry must be numeric, or the
                                    ' exception ends the call. Because And does not short-circuit,
                                    ' both CInt conversions on the next line run on every
                                    ' evaluation.
                                    Dim PrintSettings() As String = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)

                                    If nOrderNumber > CInt(PrintSettings(199)) And CInt(PrintSettings(199)) <> 0 Then
                                    End If
                                End If

                                ' SetParameterValue finds parameters by name. Both .rpt files must
                                ' therefore define OrderNumber, PrinterName, CarInformation,
                                ' ShortNameOfTheNumbering and OrderType. A name the loaded report
                                ' lacks makes Crystal throw, and in this block that exception
                                ' still passes through the Finally below.
                                Crp_Invoices.SetParameterValue("OrderNumber", nOrderNumber)
                                ' This only puts the name on the ticket; it does not choose
                                ' the printer.
                                Crp_Invoices.SetParameterValue("PrinterName", dtSubCategory.Rows(i)("Sub_Cat_Printer").ToString)
                                ' The same CarInformation object is set on every ticket of the
                                ' call, whichever printer the ticket is for.
                                Crp_Invoices.SetParameterValue("CarInformation", CarInformation)

                                ' With table numbering, the label and OrderType show the
                                ' table. Otherwise the label is taken from the order type and
                                ' OrderType is left empty. This uses the same condition as the
                                ' order-number choice above, so the label always matches the
                                ' number printed.
                                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                    ' Example: OrderNumberingMethod 0 with nTableNumber 12 gives
                                    ' OrderNumber 12, the English label "Table #:" and OrderType "
                                    ' Table ". The same table with method 1 takes the Else branch
                                    ' instead. The number then comes from Get_CurrentOrderNumber
                                    ' and the label from the order type.
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                                        Crp_Invoices.SetParameterValue("OrderType", " Table ")
                                    Else
                                        Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                        Crp_Invoices.SetParameterValue("OrderType", " طاولة ")

                                    End If

                                Else
                                    ' Each test reads Rows(0)("Order_Type_No") as an Object and
                                    ' compares it late-bound with an OrderType member. The tests
                                    ' run in order and the first match sets the label. Example: an
                                    ' order of type TakeAway fails the Delivery and Table tests
                                    ' and gets " TakeAway ".
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        ' These English labels and the Arabic ones below map
                                        ' the same order types. The padding spaces are part of
                                        ' the printed text.
                                        If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")
                                        ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")
                                        ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")
                                        ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " Order ")
                                        Else
                                            ' Any order type other than the four listed falls
                                            ' through to the paid-table label.
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")
                                        End If
                                    Else
                                        If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                        ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                        ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                        ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                        Else
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                        End If
                                    End If

                                    ' Both branches set OrderType to an empty string, so outside
                                    ' table numbering the language setting makes no difference to
                                    ' this parameter. Only the label above varies by language.
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        Crp_Invoices.SetParameterValue("OrderType", "")

                                    Else
                                        Crp_Invoices.SetParameterValue("OrderType", "")
                                    End If
                                End If
                                ' The sub-category printer name only reaches the report as the
                                ' PrinterName parameter. The physical printer is always
                                ' SharedModule.PrintOrderWithTDSPrinterName, the same for
                                ' every ticket of this call.
                                Try
                                    ' This assignment must happen before PrintToPrinter, which
                                    ' sends the job to whatever name PrintOptions holds at that
                                    ' moment.
                                    Crp_Invoices.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                                Catch ex As Exception
                                    ' If assigning the name throws, WMI is asked for installed
                                    ' printers whose name contains the configured name. Each
                                    ' match is assigned in turn, so the last one returned is
                                    ' used. Any error here is swallowed, and the report prints
                                    ' to whatever printer it already had.
                                    Try
                                        ' Backslashes are doubled and single quotes escaped so
                                        ' the name can sit inside a quoted WQL string. The
                                        ' percent signs on both sides make this a contains
                                        ' match, not an exact one.
                                        Using oMs2 = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + Replace(Replace(SharedModule.PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") + "%'")
                                            Using oCollection2 As ManagementObjectCollection = oMs2.Get()
                                                For Each oItem As ManagementObject In oCollection2
                                                    ' Example: a configured name of Kitchen matches
                                                    ' installed printers named Kitchen and Kitchen Bar.
                                                    ' Both are assigned in turn, and whichever comes
                                                    ' second stays. In a WQL LIKE pattern an underscore
                                                    ' also matches any single character, so Bar_1 in the
                                                    ' configured name would match Bar-1 too. The Object
                                                    ' from oItem("name") is converted to String on
                                                    ' assignment.
                                                    Crp_Invoices.PrintOptions.PrinterName = oItem("name")
                                                Next
                                            End Using
                                        End Using

                                    Catch ex2 As Exception
                                    End Try
                                End Try
                                ' Only the first data row's order type is read, so all rows of
                                ' the invoice are treated as one type. Delivery orders print
                                ' NumberOfPtintDeliveryInvoice copies; every other type prints
                                ' one.
                                If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                    ' The arguments are copies, collated, first page and last
                                    ' page; 0, 0 sends every page to the printer.
                                    Crp_Invoices.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                Else
                                    Crp_Invoices.PrintToPrinter(1, True, 0, 0)
                                End If

                                ' Close and Dispose release this report before the next row
                                ' loads another one. InvoicesReportInformations is disposed
                                ' here, yet the same object is passed again for the next
                                ' printer.
                                Finally
                                    Crp_Invoices.Close()
                                    Crp_Invoices.Dispose()
                                End Try
                                ' GC.Collect and the table Dispose sit after the Try/Finally, so
                                ' they run only when the ticket printed without an exception.
                                ' GC.Collect forces a full blocking collection once per printed
                                ' ticket.
                                GC.Collect()
                                InvoicesReportInformations.Dispose()
                            End If
                        Else
                            ' Only the previous row is compared, so a primary printer gets one
                            ' ticket per run of consecutive rows that name it. Example: rows
                            ' with printers K, K, B, K give three tickets: K, B, then K again,
                            ' because the fourth row is compared only with B.
                            If dtSubCategory.Rows(i)("Sub_Cat_Printer").ToString <> dtSubCategory.Rows(i - 1)("Sub_Cat_Printer").ToString Then

                                ' Reached for i > 0 when this row's primary printer differs from
                                ' the previous row's Sub_Cat_Printer. The test looks at the
                                ' previous row's printer name, not at whether that row printed. If
                                ' the previous K row fetched no lines, this K row is still
                                ' skipped.
                                Dim nTotalItem As Integer = 0
                                ' The same invoice number is queried each time. A printer that
                                ' appears in two separate runs, such as K in K, B, K, is therefore
                                ' fetched and printed twice.
                                Get_LastInvoiceInformation(nMaxInvoice, InvoicesReportInformations, PosNo, dtSubCategory.Rows(i)("Sub_Cat_Printer").ToString, "", -1, nTotalItem, r_CompID, r_BranchID)
                                If InvoicesReportInformations.Rows.Count > 0 Then

                                    ' This report has no Try/Finally around it. If Load or any
                                    ' later step throws, Close and Dispose at the end of this
                                    ' block are not reached, and the exception leaves the sub.
                                    Dim Crp_Invoices As New ReportDocument

                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        ' Load is outside any Try here, so a missing report file
                                        ' throws straight out of the loop, and the remaining rows
                                        ' get no tickets.
                                        Crp_Invoices.Load("Rpt\AutoRepair\InvoiceCrystal.rpt", OpenReportMethod.OpenReportByDefault)
                                    Else
                                        Crp_Invoices.Load("Rpt\AutoRepair\InvoiceCrystalArabic.rpt", OpenReportMethod.OpenReportByDefault)

                                    End If
                                    Try
                                        Crp_Invoices.VerifyDatabase()
                                        Crp_Invoices.SetDataSource(InvoicesReportInformations)
                                    Catch ex As Exception
                                        Crp_Invoices.SetDataSource(InvoicesReportInformations)
                                    End Try
                                    ' This numbering condition and the label condition further
                                    ' down are written out separately. A change to one must be
                                    ' made to the other, or the printed label would stop matching
                                    ' the printed number.
                                    If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        nOrderNumber = (nTableNumber)
                                    Else
                                        nOrderNumber = Get_CurrentOrderNumber(SharedModule.StartTime, r_CompID, r_BranchID)
                                        Dim PrintSettings() As String = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)

                                        If nOrderNumber > CInt(PrintSettings(199)) And CInt(PrintSettings(199)) <> 0 Then
                                        End If
                                    End If

                                    Crp_Invoices.SetParameterValue("OrderNumber", nOrderNumber)
                                    Crp_Invoices.SetParameterValue("PrinterName", dtSubCategory.Rows(i)("Sub_Cat_Printer").ToString)
                                    Crp_Invoices.SetParameterValue("CarInformation", CarInformation)

                                    If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                                            Crp_Invoices.SetParameterValue("OrderType", " Table ")
                                        Else
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                            Crp_Invoices.SetParameterValue("OrderType", " طاولة ")

                                        End If

                                    Else
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            ' Rows(0) exists here because the count was checked
                                            ' above. With several lines, only the first line's
                                            ' order type picks the label.
                                            If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")
                                            ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")
                                            ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")
                                            ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " Order ")
                                            Else
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")
                                            End If
                                        Else
                                            If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                            ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                            ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                            ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                            Else
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                            End If
                                        End If

                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            Crp_Invoices.SetParameterValue("OrderType", "")

                                        Else
                                            Crp_Invoices.SetParameterValue("OrderType", "")
                                        End If
                                    End If
                                    Try
                                        ' The configured order printer is used here too. In a K, B
                                        ' run, both tickets go to the same physical printer and
                                        ' differ only in their PrinterName text and the lines
                                        ' fetched for each.
                                        Crp_Invoices.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                                    Catch ex As Exception
                                        Try
                                            ' In this block the searcher and the collection are
                                            ' plain locals rather than Using blocks, so nothing
                                            ' disposes them when the loop ends.
                                            Dim oMs2 = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + Replace(Replace(SharedModule.PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") + "%'")
                                            Dim oCollection2 As ManagementObjectCollection = oMs2.Get()
                                            For Each oItem As ManagementObject In oCollection2
                                                ' Each assignment overwrites the last, so only one
                                                ' name survives the loop. With no match the body
                                                ' never runs and the earlier printer setting stays.
                                                Crp_Invoices.PrintOptions.PrinterName = oItem("name")
                                            Next

                                        Catch ex2 As Exception
                                        End Try
                                    End Try
                                    ' Copies are counted per ticket. Example: with
                                    ' NumberOfPtintDeliveryInvoice at 2 and a delivery order split
                                    ' across three printer runs, the printer receives six collated
                                    ' copies from three PrintToPrinter calls.
                                    If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                        Crp_Invoices.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                    Else
                                        Crp_Invoices.PrintToPrinter(1, True, 0, 0)
                                    End If

                                    ' These four steps run only after a successful print, since no
                                    ' Finally guards them in this block.
                                    Crp_Invoices.Close()
                                    Crp_Invoices.Dispose()
                                    GC.Collect()
                                    InvoicesReportInformations.Dispose()
                                End If
                            End If
                        End If
                    Else
                        ' Reached only when Sub_Cat_Printer is empty. DBNull.ToString returns an
                        ' empty string, so a null column counts as empty both here and in the
                        ' primary test.
                        If dtSubCategory.Rows(i)("Secondary_Printer").ToString <> "" Then

                            ' Row 0 with an empty primary and a set secondary printer gets a
                            ' ticket whenever the secondary query returns lines, because there is
                            ' no row above to compare with.
                            If i = 0 Then
                                Dim nTotalItem As Integer = 0
                                ' For secondary printers, the name goes in the fifth argument
                                ' and the fourth stays empty. This is the reverse of the
                                ' primary branch.
                                Get_LastInvoiceInformation(nMaxInvoice, InvoicesReportInformations, PosNo, "", dtSubCategory.Rows(i)("Secondary_Printer").ToString, -1, nTotalItem, r_CompID, r_BranchID)
                                If InvoicesReportInformations.Rows.Count > 0 Then

                                    ' As in the primary i > 0 block, there is no Try/Finally, so
                                    ' cleanup below happens only on the success path.
                                    Dim Crp_Invoices As New ReportDocument

                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        Crp_Invoices.Load("Rpt\AutoRepair\InvoiceCrystal.rpt", OpenReportMethod.OpenReportByDefault)
                                    Else
                                        Crp_Invoices.Load("Rpt\AutoRepair\InvoiceCrystalArabic.rpt", OpenReportMethod.OpenReportByDefault)

                                    End If
                                    Try
                                        Crp_Invoices.VerifyDatabase()
                                        Crp_Invoices.SetDataSource(InvoicesReportInformations)
                                    Catch ex As Exception
                                        Crp_Invoices.SetDataSource(InvoicesReportInformations)
                                    End Try

                                    ' Secondary tickets use the same numbering rule as primary
                                    ' ones. The test never looks at which printer column chose the
                                    ' ticket.
                                    If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        nOrderNumber = (nTableNumber)
                                    Else
                                        nOrderNumber = Get_CurrentOrderNumber(SharedModule.StartTime, r_CompID, r_BranchID)
                                        Dim PrintSettings() As String = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)

                                        If nOrderNumber > CInt(PrintSettings(199)) And CInt(PrintSettings(199)) <> 0 Then
                                        End If
                                    End If

                                    Crp_Invoices.SetParameterValue("OrderNumber", nOrderNumber)
                                    ' PrinterName carries the secondary name, the same text that
                                    ' went to the query as the fifth argument.
                                    Crp_Invoices.SetParameterValue("PrinterName", dtSubCategory.Rows(i)("Secondary_Printer").ToString)
                                    Crp_Invoices.SetParameterValue("CarInformation", CarInformation)

                                    If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                                            Crp_Invoices.SetParameterValue("OrderType", " Table ")
                                        Else
                                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                            Crp_Invoices.SetParameterValue("OrderType", " طاولة ")

                                        End If

                                    Else
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")
                                            ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")
                                            ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")
                                            ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " Order ")
                                            Else
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")
                                            End If
                                        Else
                                            If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                            ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                            ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                            ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                            Else
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                            End If
                                        End If

                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            Crp_Invoices.SetParameterValue("OrderType", "")

                                        Else
                                            Crp_Invoices.SetParameterValue("OrderType", "")
                                        End If
                                    End If
                                    Try
                                        Crp_Invoices.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                                    Catch ex As Exception
                                        Try
                                            Dim oMs2 = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + Replace(Replace(SharedModule.PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") + "%'")
                                            Dim oCollection2 As ManagementObjectCollection = oMs2.Get()
                                            For Each oItem As ManagementObject In oCollection2
                                                Crp_Invoices.PrintOptions.PrinterName = oItem("name")
                                            Next

                                        Catch ex2 As Exception
                                        End Try
                                    End Try
                                    ' Delivery copies apply to secondary tickets exactly as to
                                    ' primary ones.
                                    If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                        Crp_Invoices.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                    Else
                                        Crp_Invoices.PrintToPrinter(1, True, 0, 0)
                                    End If

                                    Crp_Invoices.Close()
                                    Crp_Invoices.Dispose()
                                    GC.Collect()
                                    InvoicesReportInformations.Dispose()
                                End If
                            Else
                                ' Same rule as for primary printers: a row whose secondary
                                ' printer matches the row above is skipped only when the row
                                ' above also printed through its secondary printer.
                                If dtSubCategory.Rows(i - 1)("Sub_Cat_Printer").ToString <> "" OrElse dtSubCategory.Rows(i)("Secondary_Printer").ToString <> dtSubCategory.Rows(i - 1)("Secondary_Printer").ToString Then
                                    ' Example with (primary, secondary) rows ("", S), ("", S), (K,
                                    ' ""), ("", S). Row 0 prints S. Row 1 is skipped, because the
                                    ' row above also printed through S. Row 2 prints K. Row 3
                                    ' prints S again, because the row above has a primary printer.
                                    ' The tickets are S, K, S.
                                    Dim nTotalItem As Integer = 0
                                    ' The secondary name goes in the fifth argument. A printer
                                    ' named as a primary in one row and as a secondary in the next
                                    ' is queried with different argument positions and gets
                                    ' separate tickets, because the row above has a non-empty
                                    ' primary.
                                    Get_LastInvoiceInformation(nMaxInvoice, InvoicesReportInformations, PosNo, "", dtSubCategory.Rows(i)("Secondary_Printer").ToString, -1, nTotalItem, r_CompID, r_BranchID)
                                    If InvoicesReportInformations.Rows.Count > 0 Then

                                        Dim Crp_Invoices As New ReportDocument

                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            Crp_Invoices.Load("Rpt\AutoRepair\InvoiceCrystal.rpt", OpenReportMethod.OpenReportByDefault)
                                        Else
                                            Crp_Invoices.Load("Rpt\AutoRepair\InvoiceCrystalArabic.rpt", OpenReportMethod.OpenReportByDefault)

                                        End If
                                        Try
                                            Crp_Invoices.VerifyDatabase()
                                            Crp_Invoices.SetDataSource(InvoicesReportInformations)
                                        Catch ex As Exception
                                            Crp_Invoices.SetDataSource(InvoicesReportInformations)
                                        End Try

                                        If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                            nOrderNumber = (nTableNumber)
                                        Else
                                            nOrderNumber = Get_CurrentOrderNumber(SharedModule.StartTime, r_CompID, r_BranchID)
                                            ' The settings are read for
                                            ' POSDataAccess.SharedModule.PointNumber, not for
                                            ' PosNo. The point whose invoice is printed and the
                                            ' point whose settings are read can therefore differ.
                                            Dim PrintSettings() As String = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)

                                            If nOrderNumber > CInt(PrintSettings(199)) And CInt(PrintSettings(199)) <> 0 Then
                                            End If
                                        End If

                                        Crp_Invoices.SetParameterValue("OrderNumber", nOrderNumber)
                                        Crp_Invoices.SetParameterValue("PrinterName", dtSubCategory.Rows(i)("Secondary_Printer").ToString)
                                        Crp_Invoices.SetParameterValue("CarInformation", CarInformation)

                                        ' Even on a secondary-printer ticket, an order numbered by
                                        ' table shows the table number and the table label.
                                        If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                            If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                                                Crp_Invoices.SetParameterValue("OrderType", " Table ")
                                            Else
                                                Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                                Crp_Invoices.SetParameterValue("OrderType", " طاولة ")

                                            End If

                                        Else
                                            If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                                If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                                    Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")
                                                ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                                    Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")
                                                ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                                    Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")
                                                ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                                    Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " Order ")
                                                Else
                                                    Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")
                                                End If
                                            Else
                                                If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                                    Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                                ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                                    Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                                ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                                    Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                                ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                                    Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                                Else
                                                    Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                                End If
                                            End If

                                            If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                                Crp_Invoices.SetParameterValue("OrderType", "")

                                            Else
                                                Crp_Invoices.SetParameterValue("OrderType", "")
                                            End If
                                        End If
                                        Try
                                            ' Same physical printer as every other ticket. The
                                            ' secondary name only changes the query and the
                                            ' PrinterName text.
                                            Crp_Invoices.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                                        Catch ex As Exception
                                            Try
                                                ' The searcher is built again for each ticket whose
                                                ' name assignment fails, so a call with several
                                                ' printer runs can issue several WMI queries.
                                                Dim oMs2 = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + Replace(Replace(SharedModule.PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") + "%'")
                                                Dim oCollection2 As ManagementObjectCollection = oMs2.Get()
                                                For Each oItem As ManagementObject In oCollection2
                                                    Crp_Invoices.PrintOptions.PrinterName = oItem("name")
                                                Next

                                            Catch ex2 As Exception
                                            End Try
                                        End Try
                                        If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                            Crp_Invoices.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                        Else
                                            Crp_Invoices.PrintToPrinter(1, True, 0, 0)
                                        End If

                                        Crp_Invoices.Close()
                                        Crp_Invoices.Dispose()
                                        GC.Collect()
                                        InvoicesReportInformations.Dispose()
                                    End If
                                End If
                            End If

                        End If

                    End If
                Next
            End If
        Else

            ' The unsplit path runs exactly one query and prints at most one ticket, whatever
            ' sub-category printers the invoice's items have.
            Dim nTotalItem As Integer = 0
            ' Both printer arguments are empty here, unlike the split path, which names one
            ' printer per call.
            Get_LastInvoiceInformation(nMaxInvoice, InvoicesReportInformations, PosNo, "", "", -1, nTotalItem, r_CompID, r_BranchID)

            ' An invoice with no lines prints nothing, and the sub returns without error.
            If InvoicesReportInformations.Rows.Count > 0 Then

                ' Like the per-printer blocks after the first, this report has no Try/Finally
                ' around it.
                Dim Crp_Invoices As New ReportDocument

                If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                    ' The same English and Arabic files as on the split path are loaded. Only the
                    ' fetched rows and the PrinterName parameter differ between the two paths.
                    Crp_Invoices.Load("Rpt\AutoRepair\InvoiceCrystal.rpt", OpenReportMethod.OpenReportByDefault)
                Else
                    Crp_Invoices.Load("Rpt\AutoRepair\InvoiceCrystalArabic.rpt", OpenReportMethod.OpenReportByDefault)

                End If
                Try
                    Crp_Invoices.VerifyDatabase()
                    Crp_Invoices.SetDataSource(InvoicesReportInformations)
                Catch ex As Exception
                    Crp_Invoices.SetDataSource(InvoicesReportInformations)
                End Try
                ' The numbering and label rules match the split path. With table numbering, this
                ' single ticket shows the table number even though it covers the whole invoice.
                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                    nOrderNumber = (nTableNumber)
                Else

                    ' Called once here, since this path prints a single ticket.
                    nOrderNumber = Get_CurrentOrderNumber(SharedModule.StartTime, r_CompID, r_BranchID)
                    Dim PrintSettings() As String = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
                    If nOrderNumber > CInt(PrintSettings(199)) And CInt(PrintSettings(199)) <> 0 Then
                    End If
                End If

                Crp_Invoices.SetParameterValue("OrderNumber", nOrderNumber)
                ' No sub-category printer applies on this path, so PrinterName gets a single
                ' space.
                Crp_Invoices.SetParameterValue("PrinterName", " ")
                Crp_Invoices.SetParameterValue("CarInformation", CarInformation)
                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                        Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                        Crp_Invoices.SetParameterValue("OrderType", " Table ")
                    Else
                        Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                        Crp_Invoices.SetParameterValue("OrderType", " طاولة ")

                    End If

                Else
                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                        If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")
                        ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")
                        ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")
                        ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " Order ")
                        Else
                            ' An order type outside the four listed still prints, with the Paid
                            ' Table label. A new OrderType member needs its own label added in all
                            ' five blocks, in both languages.
                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")
                        End If
                    Else
                        If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                        ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                        ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                        ElseIf InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                        Else
                            Crp_Invoices.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                        End If
                    End If

                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                        Crp_Invoices.SetParameterValue("OrderType", "")

                    Else
                        Crp_Invoices.SetParameterValue("OrderType", "")
                    End If
                End If
                Try
                    ' This single ticket goes to the configured order printer, the same printer
                    ' the split tickets use.
                    Crp_Invoices.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                Catch ex As Exception
                    Try
                        Dim oMs2 = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" + Replace(Replace(SharedModule.PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") + "%'")
                        Dim oCollection2 As ManagementObjectCollection = oMs2.Get()
                        For Each oItem As ManagementObject In oCollection2
                            Crp_Invoices.PrintOptions.PrinterName = oItem("name")
                        Next

                    Catch ex2 As Exception
                    End Try
                End Try
                ' As on the split path, the copy count is decided by the first row's order
                ' type alone.
                If InvoicesReportInformations.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                    ' Example: a delivery with NumberOfPtintDeliveryInvoice at 3 prints three
                    ' collated copies of the one ticket, while a takeaway prints one.
                    Crp_Invoices.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                Else
                    Crp_Invoices.PrintToPrinter(1, True, 0, 0)
                End If

                ' Close, Dispose, GC.Collect and the table Dispose run only when printing
                ' succeeded, as in the per-printer blocks without Finally.
                Crp_Invoices.Close()
                Crp_Invoices.Dispose()
                GC.Collect()
                InvoicesReportInformations.Dispose()
            End If
        End If
    End Sub

End Class
