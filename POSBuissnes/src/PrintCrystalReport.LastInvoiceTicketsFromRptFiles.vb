' Prints order tickets for the newest invoice of the current company and branch through Crystal
' Reports. When customer orders are split, it walks the invoice's sub-category rows and prints one
' ticket for each run of rows that share a category printer name or a secondary printer name, with
' the invoice data filtered by that name. Otherwise it prints a single ticket for the whole
' invoice. Every ticket loads a report file chosen by language, binds a DataTable filled by
' Get_LastInvoiceInformation, sets the order number and label parameters, picks the configured
' printer and prints. Order numbers come from the table number, the database, or a day-scoped
' counter in InvoiceCount.txt, which the first split ticket or the single ticket may advance and
' later split tickets only read.
#Region "Imports"

Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports POSDataAccess
#End Region

Partial Public Class PrintCrystalReport


    'Direct Invoice Number
    Public Shared Sub PrintTheLastInvoice1111(ByVal nTableNumber, PosNo)


        Dim objInvoice As New Invoice
        ' Filled once from the database below and then used unchanged for every lookup in this
        ' call, so all tickets of one call belong to the same invoice.
        Dim nInvoiceNo As Integer = 0
        ' One table object serves every ticket in the loop. Each Get_LastInvoiceInformation call
        ' fills it for the current printer, and it is disposed after each print, so every ticket
        ' sees whatever the most recent lookup left in it.
        Dim nOrderedPrintersDt As New DataTable
        ' Set again for every ticket before it is passed as the OrderNumber parameter, so no value
        ' carries over between printers except through the counter file.
        Dim nCurrentOrderNumber As Integer = 0

        ' The caller does not pass the invoice. It is whatever GetMaxInvoice returns for r_CompID
        ' and r_BranchID when this line runs, and PosNo only narrows the row lookups that follow.
        nInvoiceNo = PrintCrystalReportDataAcces.GetMaxInvoice(r_CompID, r_BranchID)


        ' True takes the per-printer path below. False skips all sub-category handling and prints
        ' one combined ticket from the Else branch near the end.
        If SharedModule.SplitCustomerOrder = True Then

            Dim dtAll_SubCategory As DataTable
            ' Each row carries a Sub_Cat_Printer and a Secondary_Printer name. The loop groups
            ' tickets by comparing each row with the one before it, so the order of these rows
            ' decides how many tickets print.
            dtAll_SubCategory = SubCategory.GetAll_SubCategoryInformationsFromInvoice(nInvoiceNo, PosNo)

            ' If the invoice has no sub-category rows, nothing prints and the counter file is
            ' neither read nor written.
            If dtAll_SubCategory.Rows.Count > 0 Then


                ' For each row, a non-empty Sub_Cat_Printer wins. Secondary_Printer is looked at
                ' only when the category printer is empty, and a row with both names empty
                ' produces no ticket.
                For i = 0 To dtAll_SubCategory.Rows.Count - 1

                    If dtAll_SubCategory.Rows(i)("Sub_Cat_Printer").ToString() <> "" Then

                        ' Row 0 always prints for its printer. A later row prints only when its
                        ' printer name differs from the previous row's. For example, category
                        ' printers A, A, B give two tickets: A at row 0 and B at row 2.
                        If i = 0 Then

                            ' The category printer name goes in the first printer argument and the
                            ' secondary argument is empty, so the table is filled for this printer
                            ' only. The same nInvoiceNo and PosNo are used for every lookup.
                            PrintCrystalReportDataAcces.Get_LastInvoiceInformation(nInvoiceNo, nOrderedPrintersDt, PosNo, dtAll_SubCategory.Rows(i)("Sub_Cat_Printer").ToString(), "", -1, 0, r_CompID, r_BranchID)

                            ' With no rows for this printer, no ticket prints and the counter is
                            ' not touched. A later ticket on another printer then only reads the
                            ' file and never advances it, because only row 0 advances it.
                            If nOrderedPrintersDt.Rows.Count > 0 Then

                                ' A fresh report is created for each ticket and is closed and
                                ' disposed in the Finally block below.
                                Dim PrintInv As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                                ' A value of 1 selects InvoiceCrystal.rpt and the English labels
                                ' further down. Any other value selects the Arabic report and
                                ' labels. Both paths are relative, so they resolve against the
                                ' process's current directory.
                                If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                    PrintInv.Load("Rpt\InvoiceCrystal.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                Else
                                    PrintInv.Load("Rpt\InvoiceCrystalArabic.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                End If
                                ' If VerifyDatabase fails, the error is dropped and the data
                                ' source is bound anyway. If SetDataSource itself throws, it is
                                ' tried once more in the Catch, and a second failure leaves the
                                ' method.
                                Try
                                    PrintInv.VerifyDatabase()
                                    PrintInv.SetDataSource(nOrderedPrintersDt)
                                Catch ex As Exception
                                    PrintInv.SetDataSource(nOrderedPrintersDt)
                                End Try

                                ' With numbering method 0 and a real table number, where -1 means
                                ' none, the ticket shows the table number and the counter file is
                                ' skipped. nTableNumber has no declared type, so it is an Object
                                ' and the comparison with -1 is resolved at run time.
                                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then

                                    nCurrentOrderNumber = nTableNumber

                                Else

                                    ' Otherwise the number comes from the database for the period
                                    ' that starts at SharedModule.StartTime. It is printed as is
                                    ' unless the bound check below sends it to the counter file.
                                    nCurrentOrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(SharedModule.StartTime, r_CompID, r_BranchID)
                                    ' The whole settings array is fetched for every ticket. Index
                                    ' 199 serves as the upper bound for the counter, and indexes
                                    ' 0, 24 and 157 serve as flags for advancing it.
                                    Dim Setting As String() = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
                                    ' The file counter is used only when the database number
                                    ' exceeds Setting(199) and Setting(199) is not 0, so 0
                                    ' switches the counter off. With a bound of 50, a database
                                    ' number of 37 prints 37, while 51 switches to the file.
                                    If nCurrentOrderNumber > CInt(Setting(199)) And CInt(Setting(199)) <> 0 Then

                                        ' This makes the counter last for one day: a file last
                                        ' written on another day is deleted. A missing file yields
                                        ' a fixed default time that is never today, so Delete also
                                        ' runs on a missing path, and File.Delete does not throw
                                        ' in that case. Both dates are compared as short date
                                        ' strings in the current culture.
                                        If IO.Directory.GetLastWriteTime(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt").ToShortDateString <> Date.Now.ToShortDateString Then System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                                        Dim file As String = IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt"

                                        ' A missing file, whether new or just deleted for being
                                        ' stale, restarts the sequence. The file gets 1 and the
                                        ' ticket shows 1, whatever the flags.
                                        If Not IO.File.Exists(file) Then
                                            Using sw As System.IO.StreamWriter = IO.File.CreateText(file)
                                                sw.WriteLine(1)
                                            End Using

                                            nCurrentOrderNumber = 1
                                        Else

                                            ' Only the first line is read. The reader must be
                                            ' closed before the delete and rewrite below, because
                                            ' an open reader keeps the file in use.
                                            Dim objReader3 As New IO.StreamReader(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                                            Dim UpdatedValue As String

                                            ' UpdatedValue stays a String. Comparisons and
                                            ' arithmetic on it rely on Visual Basic's implicit
                                            ' conversions, so text that is not numeric throws at
                                            ' the CInt below.
                                            UpdatedValue = objReader3.ReadLine()
                                            objReader3.Close()

                                            ' At or above the bound, the counter wraps to 1.
                                            ' UpdatedValue still holds the old text, so the
                                            ' increment check further down fails and the ticket
                                            ' stays at 1.
                                            If CInt(UpdatedValue) >= CInt(Setting(199)) Then
                                                System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")

                                                Using sw As IO.StreamWriter = IO.File.CreateText(file)
                                                    sw.WriteLine(1)
                                                End Using

                                                nCurrentOrderNumber = 1
                                            Else
                                                If UpdatedValue > CInt(Setting(199)) Then

                                                    System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")

                                                    Using sw As IO.StreamWriter = IO.File.CreateText(file)
                                                        sw.WriteLine(0)
                                                    End Using
                                                End If
                                                UpdatedValue = UpdatedValue
                                                ' Below the bound, the file is rewritten with the
                                                ' value it already held and the ticket shows that
                                                ' value, unless the flag check that follows raises
                                                ' it.
                                                System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")

                                                Using sw As IO.StreamWriter = IO.File.CreateText(file)
                                                    sw.WriteLine(UpdatedValue)
                                                End Using

                                                nCurrentOrderNumber = UpdatedValue
                                            End If
                                            ' If any of the three flags is true and the value is
                                            ' still below the bound, the counter moves up by one.
                                            ' With a bound of 50 and a file holding 7, the ticket
                                            ' shows 8 and the file keeps 8. A file at 49 gives 50,
                                            ' and the next call wraps to 1. With all three flags
                                            ' false, 7 prints again on the next call.
                                            If CBool(Setting(0)) Or CBool(Setting(24)) Or CBool(Setting(157)) Then

                                                If UpdatedValue < CInt(Setting(199)) Then

                                                    ' Adding an Integer to a String makes Visual Basic
                                                    ' convert the text to a number and add it, and the
                                                    ' sum is stored back as text. For example, "7" + 1
                                                    ' becomes "8".
                                                    UpdatedValue = UpdatedValue + 1
                                                    IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                                                    Using sw As IO.StreamWriter = IO.File.CreateText(file)
                                                        sw.WriteLine(UpdatedValue)
                                                    End Using

                                                    nCurrentOrderNumber = UpdatedValue
                                                End If
                                            End If
                                        End If
                                    End If
                                End If


                                ' The PrinterName parameter is the row's category printer name, so
                                ' the report can show it. The physical printer is chosen
                                ' separately below and is the same for every ticket.
                                PrintInv.SetParameterValue("OrderNumber", nCurrentOrderNumber)
                                PrintInv.SetParameterValue("PrinterName", dtAll_SubCategory.Rows(i)("Sub_Cat_Printer").ToString())
                                ' This uses the same test as the numbering choice above, so a
                                ' ticket that shows a table number is also labeled as a table in
                                ' both parameters.
                                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        PrintInv.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                                        PrintInv.SetParameterValue("OrderType", " Table ")
                                    Else
                                        PrintInv.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                        PrintInv.SetParameterValue("OrderType", " طاولة ")
                                    End If
                                Else
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        ' Otherwise the label follows Order_Type_No on row 0 of
                                        ' the filled table, checked against
                                        ' SharedModule.OrderType. Only row 0 is consulted, and any
                                        ' value that matches none of the four types is labeled
                                        ' "Paid Table".
                                        If nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")
                                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")


                                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")

                                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " Order ")

                                        Else
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")

                                        End If
                                    Else
                                        ' These are the Arabic labels for the same four order
                                        ' types, in the same order, with the same fallback for any
                                        ' other value.
                                        If nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")


                                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " سفري ")

                                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")

                                        Else
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                                        End If
                                    End If
                                    ' When the ticket is not numbered by table, OrderType is blank
                                    ' in both languages and the order type shows only through
                                    ' ShortNameOfTheNumbering.
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        PrintInv.SetParameterValue("OrderType", "")
                                    Else
                                        PrintInv.SetParameterValue("OrderType", "")
                                    End If

                                End If
                                Try
                                    ' Every ticket is sent to PrintOrderWithTDSPrinterName,
                                    ' whatever the row's category or secondary printer is.
                                    PrintInv.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                                Catch ex As Exception
                                    Try
                                        ' If that name is rejected, WMI is searched for printers
                                        ' whose name contains it. Backslashes are doubled and
                                        ' apostrophes escaped for the WQL LIKE pattern. Each match
                                        ' is assigned in turn, so the last one wins. Any error is
                                        ' dropped, and printing goes to the printer the report was
                                        ' loaded with.
                                        Dim mos As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                        Dim moc As Management.ManagementObjectCollection = mos.Get()
                                        For Each mo As Management.ManagementObject In moc
                                            PrintInv.PrintOptions.PrinterName = mo("name")
                                        Next
                                    Catch ex22 As Exception
                                    End Try
                                End Try
                                Try
                                    ' The copy count also depends only on row 0's Order_Type_No.
                                    If (nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery) Then
                                        ' Delivery tickets print NumberOfPtintDeliveryInvoice collated
                                        ' copies and all others print one. Every page is sent.
                                        PrintInv.PrintToPrinter(SharedModule.NumberOfPtintDeliveryInvoice, True, 0, 0)
                                    Else
                                        PrintInv.PrintToPrinter(1, True, 0, 0)
                                    End If
                                Finally
                                    ' Because these calls sit in Finally, the report is released
                                    ' even when PrintToPrinter throws, before the exception leaves
                                    ' the method.
                                    PrintInv.Close()
                                    PrintInv.Dispose()
                                End Try
                                ' The table is disposed here but reused as the target of the next
                                ' row's lookup.
                                GC.Collect()
                                nOrderedPrintersDt.Dispose()
                            End If


                        Else
                            ' Only the previous row is compared, so only a contiguous run is
                            ' merged. Printers A, B, A print A twice. When the previous row
                            ' printed through its Secondary_Printer, its Sub_Cat_Printer is empty,
                            ' so any non-empty name here differs and prints.
                            If dtAll_SubCategory.Rows(i)("Sub_Cat_Printer").ToString <> dtAll_SubCategory.Rows(i - 1)("Sub_Cat_Printer").ToString Then

                                ' This is the same lookup as for row 0, filtered by this row's
                                ' category printer.
                                PrintCrystalReportDataAcces.Get_LastInvoiceInformation(nInvoiceNo, nOrderedPrintersDt, PosNo, dtAll_SubCategory.Rows(i)("Sub_Cat_Printer").ToString(), "", -1, 0, r_CompID, r_BranchID)

                                If nOrderedPrintersDt.Rows.Count > 0 Then

                                    Dim PrintInv As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        PrintInv.Load("Rpt\InvoiceCrystal.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                    Else
                                        PrintInv.Load("Rpt\InvoiceCrystalArabic.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                    End If
                                    Try
                                        PrintInv.VerifyDatabase()
                                        PrintInv.SetDataSource(nOrderedPrintersDt)
                                    Catch ex As Exception
                                        PrintInv.SetDataSource(nOrderedPrintersDt)
                                    End Try
                                    ' The numbering choice is the same as in the first group.
                                    If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then

                                        nCurrentOrderNumber = nTableNumber

                                    Else

                                        ' Tickets after row 0 never advance the counter. They read
                                        ' the value that row 0's ticket left in the file, so all
                                        ' tickets of one invoice share one number.
                                        nCurrentOrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(SharedModule.StartTime, r_CompID, r_BranchID)
                                        Dim Setting As String() = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
                                        ' The bound test is repeated with a fresh database number
                                        ' and settings. If the database number is at or below the
                                        ' bound, that number prints even when row 0 printed a file
                                        ' value.
                                        If nCurrentOrderNumber > CInt(Setting(199)) And CInt(Setting(199)) <> 0 Then


                                            ' The day check still runs here. If the file is gone,
                                            ' it is recreated with 1 and this ticket shows 1,
                                            ' whatever an earlier ticket printed.
                                            If IO.Directory.GetLastWriteTime(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt").ToShortDateString <> Date.Now.ToShortDateString Then System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                                            Dim file As String = IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt"

                                            If Not IO.File.Exists(file) Then
                                                Using sw As System.IO.StreamWriter = IO.File.CreateText(file)
                                                    sw.WriteLine(1)
                                                End Using

                                                nCurrentOrderNumber = 1
                                            Else

                                                Dim objReader3 As New IO.StreamReader(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                                                Dim UpdatedValue As String

                                                UpdatedValue = objReader3.ReadLine()
                                                ' If row 0 moved the file from 7 to 8, this ticket
                                                ' prints 8 and the file keeps 8.
                                                nCurrentOrderNumber = UpdatedValue
                                                objReader3.Close()

                                            End If

                                        End If

                                    End If

                                    PrintInv.SetParameterValue("OrderNumber", nCurrentOrderNumber)
                                    ' The report gets this row's category printer name. The labels
                                    ' that follow match the first group.
                                    PrintInv.SetParameterValue("PrinterName", dtAll_SubCategory.Rows(i)("Sub_Cat_Printer").ToString())
                                    If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                                            PrintInv.SetParameterValue("OrderType", " Table ")
                                        Else
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                            PrintInv.SetParameterValue("OrderType", " طاولة ")
                                        End If
                                    Else
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            If nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")
                                            ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")


                                            ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")

                                            ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " Order ")

                                            Else
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")

                                            End If
                                        Else
                                            If nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                            ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")


                                            ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " سفري ")

                                            ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")

                                            Else
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                                            End If
                                        End If
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            PrintInv.SetParameterValue("OrderType", "")
                                        Else
                                            PrintInv.SetParameterValue("OrderType", "")
                                        End If

                                    End If
                                    ' The printer selection is the same as in the first group: the
                                    ' configured name first, then a WMI search on it.
                                    Try
                                        PrintInv.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                                    Catch ex As Exception
                                        Try
                                            Dim mos As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                            Dim moc As Management.ManagementObjectCollection = mos.Get()
                                            For Each mo As Management.ManagementObject In moc
                                                PrintInv.PrintOptions.PrinterName = mo("name")
                                            Next
                                        Catch ex22 As Exception
                                        End Try
                                    End Try
                                    ' Copies follow row 0's order type, as in the first group.
                                    If (nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery) Then
                                        PrintInv.PrintToPrinter(SharedModule.NumberOfPtintDeliveryInvoice, True, 0, 0)
                                    Else
                                        PrintInv.PrintToPrinter(1, True, 0, 0)
                                    End If
                                    ' Unlike the first group, Close and Dispose here run only when
                                    ' PrintToPrinter returns normally.
                                    PrintInv.Close()
                                    PrintInv.Dispose()
                                    GC.Collect()
                                    nOrderedPrintersDt.Dispose()
                                End If

                            End If

                        End If


                    ElseIf dtAll_SubCategory.Rows(i)("Secondary_Printer").ToString <> "" Then
                        ' A row with no category printer but a secondary printer follows the same
                        ' grouping: row 0 always prints and advances the counter the same way as
                        ' the first category group.
                        If (i = 0) Then

                            ' Here the name goes in the secondary printer argument and the
                            ' category argument is left empty, the reverse of the category branch.
                            PrintCrystalReportDataAcces.Get_LastInvoiceInformation(nInvoiceNo, nOrderedPrintersDt, PosNo, "", dtAll_SubCategory.Rows(i)("Secondary_Printer").ToString(), -1, 0, r_CompID, r_BranchID)

                            If nOrderedPrintersDt.Rows.Count > 0 Then

                                Dim PrintInv As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                                If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                    PrintInv.Load("Rpt\InvoiceCrystal.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                Else
                                    PrintInv.Load("Rpt\InvoiceCrystalArabic.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                End If
                                Try
                                    PrintInv.VerifyDatabase()
                                    PrintInv.SetDataSource(nOrderedPrintersDt)
                                Catch ex As Exception
                                    PrintInv.SetDataSource(nOrderedPrintersDt)
                                End Try

                                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then

                                    nCurrentOrderNumber = nTableNumber

                                Else

                                    ' The order number is chosen as in the first group: table
                                    ' number, then the database number, then the counter file once
                                    ' it exceeds Setting(199).
                                    nCurrentOrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(SharedModule.StartTime, r_CompID, r_BranchID)
                                    Dim Setting As String() = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
                                    If nCurrentOrderNumber > CInt(Setting(199)) And CInt(Setting(199)) <> 0 Then
                                        ' The same day reset as above runs before the file is
                                        ' checked.
                                        If IO.Directory.GetLastWriteTime(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt").ToShortDateString <> Date.Now.ToShortDateString Then System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                                        Dim file As String = IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt"


                                        If Not IO.File.Exists(file) Then
                                            Using sw As System.IO.StreamWriter = IO.File.CreateText(file)
                                                sw.WriteLine(1)
                                            End Using

                                            nCurrentOrderNumber = 1
                                        Else


                                            Dim objReader3 As New IO.StreamReader(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                                            Dim UpdatedValue As String

                                            UpdatedValue = objReader3.ReadLine()
                                            objReader3.Close()

                                            ' At or above the cap the counter wraps to 1, and below
                                            ' it the counter advances as in the first group. With
                                            ' cap 50 and 50 in the file, the ticket shows 1 and the
                                            ' file holds 1.
                                            If CInt(UpdatedValue) >= CInt(Setting(199)) Then
                                                System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")

                                                Using sw As IO.StreamWriter = IO.File.CreateText(file)
                                                    sw.WriteLine(1)
                                                End Using

                                                nCurrentOrderNumber = 1
                                            Else
                                                If UpdatedValue > CInt(Setting(199)) Then

                                                    System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")

                                                    Using sw As IO.StreamWriter = IO.File.CreateText(file)
                                                        sw.WriteLine(0)
                                                    End Using
                                                End If
                                                UpdatedValue = UpdatedValue
                                                System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")

                                                Using sw As IO.StreamWriter = IO.File.CreateText(file)
                                                    sw.WriteLine(UpdatedValue)
                                                End Using

                                                nCurrentOrderNumber = UpdatedValue
                                            End If
                                            ' These are the same flags, 0, 24 and 157, and the
                                            ' same rule as the first group, so with a bound of 50
                                            ' a file at 7 becomes 8 here.
                                            If CBool(Setting(0)) Or CBool(Setting(24)) Or CBool(Setting(157)) Then

                                                If UpdatedValue < CInt(Setting(199)) Then

                                                    UpdatedValue = UpdatedValue + 1
                                                    IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                                                    Using sw As IO.StreamWriter = IO.File.CreateText(file)
                                                        sw.WriteLine(UpdatedValue)
                                                    End Using

                                                    nCurrentOrderNumber = UpdatedValue
                                                End If
                                            End If
                                        End If
                                    End If
                                End If

                                PrintInv.SetParameterValue("OrderNumber", nCurrentOrderNumber)
                                ' The report gets the secondary printer name, while the physical
                                ' printer is still the configured one.
                                PrintInv.SetParameterValue("PrinterName", dtAll_SubCategory.Rows(i)("Secondary_Printer").ToString())
                                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        PrintInv.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                                        PrintInv.SetParameterValue("OrderType", " Table ")
                                    Else
                                        PrintInv.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                        PrintInv.SetParameterValue("OrderType", " طاولة ")
                                    End If
                                Else
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        If nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")
                                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")


                                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")

                                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " Order ")

                                        Else
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")

                                        End If
                                    Else
                                        If nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")


                                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " سفري ")

                                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")

                                        Else
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                                        End If
                                    End If
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        PrintInv.SetParameterValue("OrderType", "")
                                    Else
                                        PrintInv.SetParameterValue("OrderType", "")
                                    End If

                                End If
                                ' The printer selection is the same as in the other groups.
                                Try
                                    PrintInv.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                                Catch ex As Exception
                                    Try
                                        Dim mos As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                        Dim moc As Management.ManagementObjectCollection = mos.Get()
                                        For Each mo As Management.ManagementObject In moc
                                            PrintInv.PrintOptions.PrinterName = mo("name")
                                        Next
                                    Catch ex22 As Exception
                                    End Try
                                End Try
                                If (nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery) Then
                                    PrintInv.PrintToPrinter(SharedModule.NumberOfPtintDeliveryInvoice, True, 0, 0)
                                Else
                                    PrintInv.PrintToPrinter(1, True, 0, 0)
                                End If

                                ' These run only if printing did not throw.
                                PrintInv.Close()
                                PrintInv.Dispose()
                                GC.Collect()
                                nOrderedPrintersDt.Dispose()
                            End If

                        Else
                            ' The comparison is with the previous row's Secondary_Printer, unless
                            ' that row went through its category printer.
                            If dtAll_SubCategory.Rows(i - 1)("Sub_Cat_Printer").ToString() <> "" OrElse dtAll_SubCategory.Rows(i)("Secondary_Printer").ToString <> dtAll_SubCategory.Rows(i - 1)("Secondary_Printer").ToString Then
                                ' This is the same lookup as for row 0 of this branch, filtered by
                                ' this row's secondary printer.
                                PrintCrystalReportDataAcces.Get_LastInvoiceInformation(nInvoiceNo, nOrderedPrintersDt, PosNo, "", dtAll_SubCategory.Rows(i)("Secondary_Printer").ToString(), -1, 0, r_CompID, r_BranchID)

                                If nOrderedPrintersDt.Rows.Count > 0 Then

                                    Dim PrintInv As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                        PrintInv.Load("Rpt\InvoiceCrystal.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                    Else
                                        PrintInv.Load("Rpt\InvoiceCrystalArabic.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                                    End If
                                    Try
                                        PrintInv.VerifyDatabase()
                                        PrintInv.SetDataSource(nOrderedPrintersDt)
                                    Catch ex As Exception
                                        PrintInv.SetDataSource(nOrderedPrintersDt)
                                    End Try

                                    If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then

                                        nCurrentOrderNumber = nTableNumber

                                    Else

                                        ' As with later category rows, the number is read from the
                                        ' file without being advanced.
                                        nCurrentOrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(SharedModule.StartTime, r_CompID, r_BranchID)
                                        Dim Setting As String() = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
                                        If nCurrentOrderNumber > CInt(Setting(199)) And CInt(Setting(199)) <> 0 Then


                                            ' The day reset applies here too, so a missing or
                                            ' stale file gives 1.
                                            If IO.Directory.GetLastWriteTime(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt").ToShortDateString <> Date.Now.ToShortDateString Then System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                                            Dim file As String = IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt"
                                            If Not IO.File.Exists(file) Then
                                                Using sw As System.IO.StreamWriter = IO.File.CreateText(file)
                                                    sw.WriteLine(1)
                                                End Using

                                                nCurrentOrderNumber = 1
                                            Else

                                                Dim objReader3 As New IO.StreamReader(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                                                Dim UpdatedValue As String

                                                UpdatedValue = objReader3.ReadLine()
                                                objReader3.Close()
                                                ' The value from the file goes straight into the
                                                ' ticket, and the file is left as it was.
                                                nCurrentOrderNumber = UpdatedValue

                                            End If
                                        End If
                                    End If

                                    PrintInv.SetParameterValue("OrderNumber", nCurrentOrderNumber)
                                    ' The labels and printer choice that follow match the other
                                    ' groups, with the secondary printer name passed as
                                    ' PrinterName.
                                    PrintInv.SetParameterValue("PrinterName", dtAll_SubCategory.Rows(i)("Secondary_Printer").ToString())
                                    If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                                            PrintInv.SetParameterValue("OrderType", " Table ")
                                        Else
                                            PrintInv.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                            PrintInv.SetParameterValue("OrderType", " طاولة ")
                                        End If
                                    Else
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            If nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")
                                            ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")


                                            ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")

                                            ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " Order ")

                                            Else
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")

                                            End If
                                        Else
                                            If nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                            ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")


                                            ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " سفري ")

                                            ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")

                                            Else
                                                PrintInv.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                                            End If
                                        End If
                                        If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                                            PrintInv.SetParameterValue("OrderType", "")
                                        Else
                                            PrintInv.SetParameterValue("OrderType", "")
                                        End If

                                    End If
                                    Try
                                        PrintInv.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                                    Catch ex As Exception
                                        Try
                                            Dim mos As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                            Dim moc As Management.ManagementObjectCollection = mos.Get()
                                            For Each mo As Management.ManagementObject In moc
                                                PrintInv.PrintOptions.PrinterName = mo("name")
                                            Next
                                        Catch ex22 As Exception
                                        End Try
                                    End Try
                                    If (nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery) Then
                                        PrintInv.PrintToPrinter(SharedModule.NumberOfPtintDeliveryInvoice, True, 0, 0)
                                    Else
                                        PrintInv.PrintToPrinter(1, True, 0, 0)
                                    End If

                                    ' As in the other groups after the first, this release runs
                                    ' only after a normal print.
                                    PrintInv.Close()
                                    PrintInv.Dispose()
                                    GC.Collect()
                                    nOrderedPrintersDt.Dispose()
                                End If

                            End If
                        End If
                    End If

                Next


            End If
        Else

            ' Both printer arguments are empty, so the table holds the invoice for one combined
            ' ticket.
            PrintCrystalReportDataAcces.Get_LastInvoiceInformation(nInvoiceNo, nOrderedPrintersDt, PosNo, "", "", -1, 0, r_CompID, r_BranchID)


            ' With no rows, no ticket prints, the counter file is untouched, and IsInHoldT keeps
            ' its value.
            If nOrderedPrintersDt.Rows.Count > 0 Then

                Dim PrintInv_ As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                ' A value of 1 uses the general invoice report for every order type. Otherwise a
                ' Delivery order picks a delivery report by PrintDeliveryLanguage, where 1 gives
                ' the non-Arabic file and any other value gives the Arabic one, and all other
                ' orders use the Arabic invoice report.
                If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                    PrintInv_.Load("Rpt\InvoiceCrystal.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                Else


                    ' Row 0's order type is read here before the table is bound to any report.
                    If nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then


                        If SharedModule.PrintDeliveryLanguage = 1 Then

                            PrintInv_.Load("Rpt\DeliveryCrystalWithOutTDS.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)


                        Else
                            PrintInv_.Load("Rpt\DeliveryCrystalWithOutTDSArabic.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                        End If
                    Else
                        PrintInv_.Load("Rpt\InvoiceCrystalArabic.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                    End If

                End If
                ' As in the split groups, a failed VerifyDatabase is ignored and binding is tried
                ' once more.
                Try
                    PrintInv_.VerifyDatabase()
                    PrintInv_.SetDataSource(nOrderedPrintersDt)
                Catch ex As Exception
                    PrintInv_.SetDataSource(nOrderedPrintersDt)
                End Try
                ' The numbering choice here applies only to the starting value. The bound check
                ' below runs whichever number was chosen.
                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then

                    nCurrentOrderNumber = nTableNumber

                Else

                    nCurrentOrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(SharedModule.StartTime, r_CompID, r_BranchID)

                End If

                ' Unlike the split path, the settings and the bound check sit outside the Else. A
                ' table number above Setting(199) is therefore replaced by the counter: with a
                ' bound of 50, table 60 prints a file number instead.
                Dim Setting As String() = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
                If nCurrentOrderNumber > CInt(Setting(199)) And CInt(Setting(199)) <> 0 Then


                    ' The same daily reset as in the split path runs before the file is checked.
                    If IO.Directory.GetLastWriteTime(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt").ToShortDateString <> Date.Now.ToShortDateString Then System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                    Dim file As String = IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt"

                    ' A missing file gives 1 here, and IsInHoldT is neither checked nor cleared on
                    ' that branch.
                    If Not IO.File.Exists(file) Then
                        Using sw As System.IO.StreamWriter = IO.File.CreateText(file)
                            sw.WriteLine(1)
                        End Using

                        nCurrentOrderNumber = 1
                    Else


                        ' Only the first line is read, and the reader is closed before the file is
                        ' deleted and rewritten.
                        Dim objReader3 As New IO.StreamReader(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                        Dim UpdatedValue As String

                        UpdatedValue = objReader3.ReadLine()
                        objReader3.Close()

                        ' When the counter wraps, UpdatedValue itself is set to 1, unlike the
                        ' split path, so the IsInHoldT step below can raise it to 2.
                        If CInt(UpdatedValue) >= CInt(Setting(199)) Then

                            System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                            UpdatedValue = 1
                            Using sw As IO.StreamWriter = IO.File.CreateText(file)
                                sw.WriteLine(UpdatedValue)
                            End Using
                            nCurrentOrderNumber = UpdatedValue
                        Else
                            ' Here index 3 takes the place of the split path's index 24. There is
                            ' no second bound check, so a file at 49 with a bound of 50 prints 50,
                            ' and the next call wraps.
                            If CBool(Setting(0)) Or CBool(Setting(3)) Or CBool(Setting(157)) Then
                                UpdatedValue = UpdatedValue + 1
                                System.IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")
                                Using sw As IO.StreamWriter = IO.File.CreateText(file)
                                    sw.WriteLine(UpdatedValue)
                                End Using
                                nCurrentOrderNumber = UpdatedValue
                            End If
                        End If


                        ' When IsInHoldT is set, the counter advances one more step with no bound
                        ' check. A file at 7 with a flag true prints 9. The flag is cleared only
                        ' on this branch, so it stays set whenever the counter file is not used.
                        If IsInHoldT = True Then
                            UpdatedValue = UpdatedValue + 1
                            IO.File.Delete(IO.Directory.GetCurrentDirectory & "\InvoiceCount.txt")

                            Using sw As IO.StreamWriter = IO.File.CreateText(file)
                                sw.WriteLine(UpdatedValue)
                            End Using

                            nCurrentOrderNumber = UpdatedValue
                            IsInHoldT = False
                        End If

                    End If
                End If

                ' This is the number chosen above. With no split, there is no per-printer name, so
                ' PrinterName gets a single space.
                PrintInv_.SetParameterValue("OrderNumber", nCurrentOrderNumber)
                PrintInv_.SetParameterValue("PrinterName", " ")
                ' The labels follow the same table-or-order-type rule as the split tickets, again
                ' based on row 0 only.
                If SharedModule.OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                        PrintInv_.SetParameterValue("ShortNameOfTheNumbering", "Table #:")
                        PrintInv_.SetParameterValue("OrderType", " Table ")
                    Else
                        PrintInv_.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                        PrintInv_.SetParameterValue("OrderType", " طاولة ")
                    End If
                Else
                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                        If nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                            PrintInv_.SetParameterValue("ShortNameOfTheNumbering", " Delivery ")
                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                            PrintInv_.SetParameterValue("ShortNameOfTheNumbering", "  Table  ")


                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                            PrintInv_.SetParameterValue("ShortNameOfTheNumbering", " TakeAway ")

                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                            PrintInv_.SetParameterValue("ShortNameOfTheNumbering", " Order ")

                        Else
                            PrintInv_.SetParameterValue("ShortNameOfTheNumbering", "Paid Table")

                        End If
                    Else
                        If nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery Then
                            PrintInv_.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Table Then
                            PrintInv_.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")


                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.TakeAway Then
                            PrintInv_.SetParameterValue("ShortNameOfTheNumbering", " سفري ")

                        ElseIf nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Order Then
                            PrintInv_.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")

                        Else
                            PrintInv_.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                        End If
                    End If
                    If SharedModule.PrintOrderWithTDSLanguage = 1 Then
                        PrintInv_.SetParameterValue("OrderType", "")
                    Else
                        PrintInv_.SetParameterValue("OrderType", "")
                    End If

                End If
                ' The same configured printer and WMI fallback are used as for the split tickets.
                Try
                    PrintInv_.PrintOptions.PrinterName = SharedModule.PrintOrderWithTDSPrinterName
                Catch ex As Exception
                    Try
                        Dim mos As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                        Dim moc As Management.ManagementObjectCollection = mos.Get()
                        For Each mo As Management.ManagementObject In moc
                            PrintInv_.PrintOptions.PrinterName = mo("name")
                        Next
                    Catch ex22 As Exception
                    End Try
                End Try
                ' Delivery tickets print the configured number of copies, and others print one,
                ' every page.
                If (nOrderedPrintersDt.Rows(0)("Order_Type_No") = SharedModule.OrderType.Delivery) Then
                    PrintInv_.PrintToPrinter(SharedModule.NumberOfPtintDeliveryInvoice, True, 0, 0)
                Else
                    PrintInv_.PrintToPrinter(1, True, 0, 0)
                End If
                ' Release happens only after a normal print. The table is disposed last, after the
                ' report that used it is closed.
                PrintInv_.Close()
                PrintInv_.Dispose()
                GC.Collect()
                nOrderedPrintersDt.Dispose()
            End If

        End If

    End Sub

End Class
