Imports POSDataAccess.PrintCrystalReportDataAcces
Imports POSDataAccess
Imports DrawUp
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' Reprints invoice MaxiInvn from point of sale PosNo, either as one ticket per printer or as
    ''' one combined ticket. nTableNumber of -1 means no table. The parameters are untyped and are
    ''' converted where they are compared or assigned.
    ''' </summary>
    Public Shared Sub PrintTheLastInvoice(ByVal nTableNumber, ByVal PosNo, ByVal MaxiInvn)

        ' Only the Get_LastInvoiceInformation calls below put rows into this one table object. The
        ' same object is handed to each of those calls and is disposed after every printed ticket,
        ' so each ticket in a call works on it in turn.
        Dim tblInoice As DataTable = New DataTable
        ' nOrderNum selects the invoice to fetch and never changes after this point. nnOrderNum is
        ' what the ticket shows and is set anew for each ticket, from the table number, the
        ' current order number or the daily counter file.
        Dim nOrderNum As Integer = 0
        Dim nnOrderNum As Integer = 0
        ' MaxiInvn is untyped, so this assignment converts it at run time. A value that cannot
        ' become an Integer throws an InvalidCastException here, before any data is fetched or any
        ' file is touched.
        nOrderNum = MaxiInvn

        ' These instances are used as created only by the category-printer ticket for row 0. Every
        ' other ticket path creates fresh instances first, because a printed ticket closes and
        ' disposes whichever instance it was bound to.
        Dim NewRep As InvoiceCrystal = New InvoiceCrystal
        Dim NewRepArb As InvoiceCrystalArabic = New InvoiceCrystalArabic


        ' When set, tickets are built per sub-category printer, falling back to the secondary
        ' printer. Otherwise one combined ticket is printed.
        If SplitCustomerOrder Then

            Dim Sub_Cat_Inf As DataTable
            ' Each row stands for one sub-category on the invoice and carries Sub_Cat_Printer and
            ' Secondary_Printer. A row with a category printer is routed by that name, and only
            ' when it is empty does Secondary_Printer decide. The loop below turns runs of equal
            ' names into tickets.
            Sub_Cat_Inf = SubCategory.GetAll_SubCategoryInformationsFromInvoice(nOrderNum, PosNo)
            Dim i As Integer
            ' An invoice with no sub-category rows prints nothing and leaves the counter
            ' untouched.
            If Sub_Cat_Inf.Rows.Count > 0 Then
                ' rCount is the last index, so the loop covers every row once, in the order the
                ' query returned them. Nothing in the loop catches errors from data, settings or
                ' the counter file, so such a failure ends the method and leaves the tickets of
                ' earlier rows already printed.
                Dim rCount As Integer = Sub_Cat_Inf.Rows.Count - 1
                For i = 0 To rCount
                    ' A row with a category printer takes this path. A row with neither printer
                    ' name is skipped.
                    If Not Sub_Cat_Inf.Rows(i)("Sub_Cat_Printer").ToString = "" Then
                        ' Row 0 has no earlier row to compare with, so it always prints when its
                        ' fetched table has lines. Each later category-printer row prints only
                        ' when its printer differs from the row before it, which is tested in the
                        ' Else branch.
                        If i = 0 Then
                            ' The printer name goes in the category slot with the secondary slot
                            ' empty. The secondary-printer path swaps these two.
                            Get_LastInvoiceInformation(nOrderNum, tblInoice, PosNo, Sub_Cat_Inf.Rows(i)("Sub_Cat_Printer").ToString, "", -1, 0, r_CompID, r_BranchID)
                            ' No lines for this printer means no ticket, and the counter is not
                            ' touched. Only the first row's Order_Type_No is read below, so it
                            ' stands for the whole invoice.
                            If tblInoice.Rows.Count > 0 Then
                                ' Both language branches below assign Report again. From there on
                                ' Report and NewRep or NewRepArb are one object, and changes made
                                ' through Report act on that instance.
                                Dim Report As ReportDocument = New ReportDocument
                                If PrintOrderWithTDSLanguage = 1 Then

                                    NewRep.SetDataSource(tblInoice)
                                    Report = NewRep

                                    ' Each text is wrapped in single quotes so the formula field
                                    ' receives a Crystal string literal rather than a formula
                                    ' expression.
                                    Report.DataDefinition.FormulaFields("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
                                    Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                    Report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                                    Report.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                                    Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    Report.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                                    Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    Report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                                Else
                                    NewRepArb.SetDataSource(tblInoice)
                                    Report = NewRepArb
                                    Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                End If

                                ' The table number is used only with numbering method 0 and a real
                                ' table. Every other case uses the running order number.
                                If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                    ' And evaluates both comparisons. nTableNumber is compared and
                                    ' assigned late-bound, so a value that cannot become a number
                                    ' throws. A table number goes to the ticket as it is, with no
                                    ' counter file or limit check on this split path.
                                    nnOrderNum = nTableNumber
                                Else
                                    ' Get_CurrentOrderNumber receives StartTime and the company
                                    ' and branch ids. Its result is printed unchanged whenever it
                                    ' is at or below the limit in setting 199, or when that
                                    ' setting is 0.
                                    nnOrderNum = Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                                    ' The settings come back as a string array read by position.
                                    ' This block reads indexes 0, 24, 157 and 199, so the array
                                    ' needs at least 200 entries or the lookup throws an
                                    ' IndexOutOfRangeException.
                                    Dim outSetting() As String = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)
                                    ' The local counter replaces the order number only when a
                                    ' nonzero limit is set in setting 199 and the current number
                                    ' is above it. A limit of 0 turns the counter off, and numbers
                                    ' at or below the limit print as they are. Setting 199 must be
                                    ' numeric text or CInt throws.
                                    If nnOrderNum > CInt(outSetting(199)) And Not CInt(outSetting(199)) = 0 Then

                                        ' filer holds the counter file path, and filew carries the
                                        ' value read from the file back into it.
                                        Dim filer As String
                                        Dim filew As String
                                        ' The counter is per day. If the file was last written on
                                        ' an earlier day it is deleted, so numbering restarts at
                                        ' 1. A missing file reports a last-write date that is
                                        ' never today, and File.Delete on a missing file does
                                        ' nothing, so a first run also starts at 1. Both dates are
                                        ' formatted in the same culture, so the string compare
                                        ' checks the calendar day.
                                        If Not IO.Directory.GetLastWriteTime(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt").ToShortDateString = Date.Now.ToShortDateString() Then
                                            ' Deleting the stale file is what routes the step
                                            ' below to the missing-file branch, which restarts the
                                            ' count at 1.
                                            System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                        End If

                                        ' The path comes from the process's current working
                                        ' directory, not from the program's folder. A different
                                        ' working directory therefore means a different counter
                                        ' file and a separate count.
                                        filer = IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt"


                                        ' A missing file, whether on first use or after being
                                        ' removed as stale just above, gives ticket 1 at once.
                                        ' Settings 0, 24 and 157 are not read on this branch, so
                                        ' even with them on, the first ticket of the day is 1, not
                                        ' 2.
                                        If Not System.IO.File.Exists(filer) Then

                                            ' Using closes the writer when the block ends, so the
                                            ' value is on disk before any later read, delete or
                                            ' rewrite of the same file.
                                            Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                                ' The 1 written here is today's first counter value.
                                                ' A later print on the same day finds the file and
                                                ' reads this value back instead of starting over.
                                                objWriter.WriteLine(1)
                                            End Using
                                            nnOrderNum = 1

                                        Else

                                            ' The reader is closed right after the first line is
                                            ' taken, so the deletes and rewrites that follow can
                                            ' open the same file.
                                            Dim objReader As New System.IO.StreamReader(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                            ' The first line must be a whole number. Otherwise
                                            ' CInt throws, and nothing in this method catches it.
                                            Dim strcontent As String = objReader.ReadLine
                                            objReader.Close()

                                            ' A counter at or above the limit wraps to 1. For
                                            ' example, with a limit of 50 a file holding 50 gives
                                            ' ticket 1, while a file holding 49 is kept and may be
                                            ' advanced below to 50.
                                            If Not (CInt(strcontent) < CInt(outSetting(199))) Then

                                                ' The counter is reset by deleting the file and
                                                ' creating it anew with 1. The file then holds only
                                                ' that value and carries today's write time.
                                                System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                                Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                                    objWriter.WriteLine(1)
                                                End Using
                                                nnOrderNum = 1

                                            Else
                                                If strcontent > CInt(outSetting(199)) Then

                                                    System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                                    Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                                        objWriter.WriteLine(0)
                                                    End Using
                                                End If


                                                ' The unchanged value is written back. This
                                                ' refreshes the file's write time, so the file still
                                                ' counts as today's on the next print.
                                                filew = strcontent
                                                System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                                Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                                    objWriter.WriteLine(filew)
                                                End Using
                                                ' With none of settings 0, 24 and 157 on, the ticket
                                                ' shows the stored value unchanged. For example, a
                                                ' limit of 50, a current order number of 120 and a
                                                ' file holding 7 print 7, and the next print with
                                                ' the same settings prints 7 again.
                                                nnOrderNum = CInt(filew)

                                            End If


                                            ' Or evaluates all three settings. Each must convert
                                            ' with CBool, so text that is neither a Boolean nor a
                                            ' number throws here.
                                            If CBool(outSetting(0)) Or CBool(outSetting(24)) Or CBool(outSetting(157)) Then

                                                ' strcontent is text, but comparing it with an
                                                ' Integer and adding 1 to it are numeric. For
                                                ' example "7" + 1 gives 8, which is written back and
                                                ' printed. After a wrap to 1 above, strcontent still
                                                ' holds the old value, which is at or over the
                                                ' limit, so this step is skipped and the ticket
                                                ' stays at 1.
                                                If strcontent < CInt(outSetting(199)) Then
                                                    strcontent = strcontent + 1
                                                    System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                                    Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                                        objWriter.WriteLine(strcontent)
                                                    End Using
                                                    ' The ticket follows the counter rather than
                                                    ' Get_CurrentOrderNumber. For example, a limit of 30
                                                    ' and a file holding 12 with setting 24 on write 13
                                                    ' and print 13, and the next such print gives 14.
                                                    nnOrderNum = CInt(strcontent)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If

                                ' Whichever source the steps above settled on (table number,
                                ' current order number or counter value) reaches the ticket only
                                ' through the OrderNumber parameter.
                                Report.SetParameterValue("OrderNumber", nnOrderNum)
                                Report.SetParameterValue("PrinterName", Sub_Cat_Inf.Rows(i)("Sub_Cat_Printer").ToString)

                                ' Table tickets show the table wording and use OrderType. Other
                                ' tickets put the order type in ShortNameOfTheNumbering instead.
                                If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                    If PrintOrderWithTDSLanguage = 1 Then
                                        ' Both texts for a table ticket in language 1 come from
                                        ' ChangeReports. ParamTableHash labels the number and
                                        ' ParamTable fills OrderType.
                                        Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                                        Report.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                                    Else
                                        ' Any language other than 1 uses fixed literals here, so
                                        ' changing the ChangeReports texts does not alter these
                                        ' tickets.
                                        Report.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                        Report.SetParameterValue("OrderType", " طاولة ")
                                    End If
                                Else
                                    If PrintOrderWithTDSLanguage = 1 Then

                                        ' Any Order_Type_No outside the four listed types falls
                                        ' through to the paid-table wording.
                                        If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                            ' Row 0 of the fetched lines supplies the order type.
                                            ' Item returns Object, so each comparison with an
                                            ' OrderType value is late-bound, and the first match
                                            ' in the chain wins.
                                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))

                                        ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))

                                        ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))

                                        ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))

                                        Else
                                            ' ParamPaidTable is the key for every order type not
                                            ' matched above, including values outside the listed
                                            ' OrderType members.
                                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))

                                        End If
                                    Else
                                        If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                            ' This is the same four-way choice as in language 1,
                                            ' with fixed literals in place of ChangeReports keys
                                            ' and the same fallback for unmatched types.
                                            Report.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")

                                        ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                            Report.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")

                                        ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                            Report.SetParameterValue("ShortNameOfTheNumbering", " سفري ")

                                        ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                            Report.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")

                                        Else
                                            Report.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                                        End If
                                    End If
                                    ' OrderType is left blank in both languages because the type
                                    ' word is already in ShortNameOfTheNumbering.
                                    If PrintOrderWithTDSLanguage = 1 Then
                                        Report.SetParameterValue("OrderType", "")
                                    Else
                                        Report.SetParameterValue("OrderType", "")
                                    End If
                                End If
                                Try
                                    ' Tickets always go to the single configured printer. The
                                    ' category or secondary printer name reaches the report only
                                    ' as the PrinterName parameter.
                                    Report.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                                Catch ex As Exception

                                    ' Fallback when the configured name is rejected: Windows
                                    ' printers are searched with a WQL LIKE on the name.
                                    ' Backslashes and quotes are escaped so the name stays inside
                                    ' the WQL string. Every match is assigned in turn, so the last
                                    ' match wins. Any failure here is swallowed and the report
                                    ' keeps whatever printer it already had.
                                    Try
                                        Dim ReportPrinters As Object
                                        ' The pattern puts % on both sides of the name, so any
                                        ' installed printer whose name contains the configured
                                        ' name matches, not only one with exactly that name.
                                        Dim searcherr As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                        ' Get runs the WMI query. An empty result means the loop
                                        ' body never runs, and the report keeps its current
                                        ' printer.
                                        Dim collectionn As System.Management.ManagementObjectCollection = searcherr.Get()

                                        For Each printer As System.Management.ManagementObject In collectionn
                                            ReportPrinters = printer("name")
                                            ' PrinterName is assigned for every match, so the
                                            ' report ends on the last printer WMI returns. When
                                            ' several names contain the configured one, the order
                                            ' of that result decides.
                                            Report.PrintOptions.PrinterName = ReportPrinters

                                        Next
                                    Catch ex2 As Exception

                                    End Try

                                End Try


                                ' Settings are read again for the copy count.
                                Dim outSettingss() As String = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)

                                ' The order type of row 0 decides between the two copy rules
                                ' below, one for delivery and one for every other type.
                                If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                    ' PrintToPrinter prints every page. A delivery prints the
                                    ' delivery copy count in one collated call.
                                    Report.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                Else

                                    ' For other order types the two settings add up. Setting 155
                                    ' gives one copy and setting 0 gives the delivery copy count
                                    ' again. For example, both on with a count of 2 gives 3
                                    ' copies, and both off prints nothing.
                                    If CInt(outSettingss(155)) = 1 Then
                                        ' Setting 155 must be numeric text for CInt. A value of 1
                                        ' sends one collated copy as its own print job, and any
                                        ' other number sends nothing from this step.
                                        Report.PrintToPrinter(1, True, 0, 0)
                                    End If
                                    ' Setting 0 is read with CInt here but with CBool in the
                                    ' counter step above. Numeric text satisfies both, and only
                                    ' the value 1 turns on these copies.
                                    If CInt(outSettingss(0)) = 1 Then

                                        Dim copyIndex As Integer
                                        ' Each pass is a separate one-copy print job, so a count
                                        ' of N gives N jobs rather than one job of N copies.
                                        For copyIndex = 0 To NumberOfPtintDeliveryInvoice - 1
                                            Report.PrintToPrinter(1, True, 0, 0)
                                        Next

                                    End If
                                End If
                                ' Report is the same object as NewRep or NewRepArb, so this also
                                ' disposes that instance.
                                Report.Close()
                                Report.Dispose()
                                ' GC.Collect runs after Close and Dispose, once for each printed
                                ' ticket inside the loop.
                                GC.Collect()
                                ' The same tblInoice object is disposed here and then handed again
                                ' to Get_LastInvoiceInformation when a later row needs a ticket.
                                tblInoice.Dispose()
                            End If

                        Else
                            ' Report pointed at one of these instances and was disposed after the
                            ' previous ticket, so fresh instances are needed before SetDataSource.
                            NewRep = New InvoiceCrystal
                            NewRepArb = New InvoiceCrystalArabic
                            ' Each row is compared only with the row before it. Consecutive rows
                            ' for the same printer give one ticket, but a printer that comes back
                            ' after a different one gets a second ticket. Row order therefore
                            ' decides how many tickets print.
                            If Not Sub_Cat_Inf.Rows(i)("Sub_Cat_Printer").ToString = Sub_Cat_Inf.Rows(i - 1)("Sub_Cat_Printer").ToString Then
                                ' Data is fetched only when the printer changes, so a run of rows
                                ' for one printer costs one query and yields one ticket.
                                Get_LastInvoiceInformation(nOrderNum, tblInoice, PosNo, Sub_Cat_Inf.Rows(i)("Sub_Cat_Printer").ToString, "", -1, 0, r_CompID, r_BranchID)
                                If tblInoice.Rows.Count > 0 Then
                                    Dim Report As ReportDocument = New ReportDocument
                                    If PrintOrderWithTDSLanguage = 1 Then

                                        NewRep.SetDataSource(tblInoice)
                                        Report = NewRep

                                        Report.DataDefinition.FormulaFields("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
                                        Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                        Report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                                        Report.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                                        Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                        Report.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                                        Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                        Report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                                    Else
                                        NewRepArb.SetDataSource(tblInoice)
                                        Report = NewRepArb
                                    End If

                                    If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        ' With table numbering, every ticket of the invoice shows
                                        ' the same table number, whichever printer it goes to.
                                        nnOrderNum = nTableNumber
                                    Else
                                        ' After the first row, tickets only read the counter and
                                        ' never advance it. So later tickets reuse the number the
                                        ' first ticket wrote, or the current order number when the
                                        ' limit is not exceeded.
                                        nnOrderNum = Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                                        ' Settings are fetched again for each ticket, so a change
                                        ' saved between two rows applies to the later ticket.
                                        Dim outSetting() As String = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)
                                        If nnOrderNum > CInt(outSetting(199)) And Not CInt(outSetting(199)) = 0 Then

                                            Dim filer As String
                                            If Not IO.Directory.GetLastWriteTime(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt").ToShortDateString = Date.Now.ToShortDateString() Then
                                                System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                            End If

                                            filer = IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt"


                                            ' If no counter file exists for today, this ticket
                                            ' creates one with 1 and prints 1. The file stays at
                                            ' 1, so a later row-0 category ticket with an
                                            ' increment setting on reads 1 and prints 2.
                                            If Not System.IO.File.Exists(filer) Then

                                                Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                                    objWriter.WriteLine(1)
                                                End Using
                                                nnOrderNum = 1

                                            Else

                                                Dim objReader As New System.IO.StreamReader(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                                Dim strcontent As String = objReader.ReadLine
                                                ' The stored value is printed as read, with no
                                                ' comparison against the limit, so a value at or
                                                ' above the limit is printed unchanged.
                                                nnOrderNum = CInt(strcontent)

                                                objReader.Close()


                                            End If
                                        End If
                                    End If

                                    Report.SetParameterValue("OrderNumber", nnOrderNum)
                                    Report.SetParameterValue("PrinterName", Sub_Cat_Inf.Rows(i)("Sub_Cat_Printer").ToString)

                                    If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        If PrintOrderWithTDSLanguage = 1 Then
                                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                                            Report.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                                        Else
                                            Report.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                            Report.SetParameterValue("OrderType", " طاولة ")
                                        End If
                                    Else
                                        If PrintOrderWithTDSLanguage = 1 Then
                                            ' The labels are taken from row 0 of this printer's
                                            ' own fetched lines, so each ticket is labelled from
                                            ' the table fetched for it.
                                            If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                                            ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                                            ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                                            ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                                            Else
                                                Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))

                                            End If
                                        Else
                                            If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                            ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                            ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                            ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                            Else
                                                Report.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                                            End If
                                        End If
                                        If PrintOrderWithTDSLanguage = 1 Then
                                            Report.SetParameterValue("OrderType", "")
                                        Else
                                            Report.SetParameterValue("OrderType", "")
                                        End If
                                    End If
                                    Try
                                        Report.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                                    Catch ex As Exception
                                        Try
                                            Dim ReportPrinters As Object
                                            Dim searcherr As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                            Dim collectionn As System.Management.ManagementObjectCollection = searcherr.Get()

                                            For Each printer As System.Management.ManagementObject In collectionn
                                                ReportPrinters = printer("name")
                                                Report.PrintOptions.PrinterName = ReportPrinters

                                            Next
                                        Catch ex2 As Exception

                                        End Try

                                    End Try
                                    ' Settings 155 and 0 are not consulted here. A delivery sends
                                    ' the delivery copy count as one collated call, and any other
                                    ' order type prints one copy.
                                    If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                        Report.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                    Else
                                        Report.PrintToPrinter(1, True, 0, 0)
                                    End If
                                    Report.Close()
                                    Report.Dispose()
                                    GC.Collect()
                                    ' Only a row that printed a ticket disposes tblInoice. A row
                                    ' skipped by the printer comparison, or one with no lines,
                                    ' leaves it as it is.
                                    tblInoice.Dispose()

                                End If
                            End If
                        End If
                    Else
                        ' Reached only when the category printer is empty. The ticket is grouped
                        ' by the secondary printer instead.
                        If Not Sub_Cat_Inf.Rows(i)("Secondary_Printer").ToString = "" Then
                            ' New instances are made on every row of this path, including row 0,
                            ' so the instances created at the start of the method are never bound
                            ' here.
                            NewRep = New InvoiceCrystal
                            NewRepArb = New InvoiceCrystalArabic
                            ' The first row here also only rewrites the counter and never advances
                            ' it, unlike the category-printer path.
                            If i = 0 Then
                                ' Row 0 on this path prints whenever the secondary printer has
                                ' lines, without any comparison against another row.
                                Get_LastInvoiceInformation(nOrderNum, tblInoice, PosNo, "", Sub_Cat_Inf.Rows(i)("Secondary_Printer").ToString, -1, 0, r_CompID, r_BranchID)
                                If tblInoice.Rows.Count > 0 Then
                                    Dim Report As ReportDocument = New ReportDocument
                                    ' Only InvoiceCrystal receives label formulas here. The
                                    ' InvoiceCrystalArabic branch is bound with no formula field
                                    ' set.
                                    If PrintOrderWithTDSLanguage = 1 Then

                                        NewRep.SetDataSource(tblInoice)
                                        Report = NewRep

                                        Report.DataDefinition.FormulaFields("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
                                        Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                        Report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                                        Report.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                                        Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                        Report.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                                        Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                        Report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                                    Else
                                        NewRepArb.SetDataSource(tblInoice)
                                        Report = NewRepArb

                                    End If

                                    If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        nnOrderNum = nTableNumber
                                    Else
                                        nnOrderNum = Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                                        Dim outSetting() As String = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)
                                        ' The limit test matches the category path, but when it
                                        ' passes only the wrap-or-keep step runs. Settings 0, 24
                                        ' and 157 are never read here, so this ticket does not
                                        ' advance the counter.
                                        If nnOrderNum > CInt(outSetting(199)) And Not CInt(outSetting(199)) = 0 Then

                                            Dim filer As String
                                            Dim filew As String
                                            If Not IO.Directory.GetLastWriteTime(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt").ToShortDateString = Date.Now.ToShortDateString() Then
                                                System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                            End If

                                            filer = IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt"


                                            If Not System.IO.File.Exists(filer) Then

                                                Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                                    objWriter.WriteLine(1)
                                                End Using
                                                nnOrderNum = 1

                                            Else

                                                Dim objReader As New System.IO.StreamReader(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                                Dim strcontent As String = objReader.ReadLine
                                                objReader.Close()

                                                ' On this path the counter resets only when it is
                                                ' strictly greater than the limit. A value equal to
                                                ' the limit is kept, whereas the category-printer
                                                ' path at the first row also resets on an equal
                                                ' value.
                                                If CInt(strcontent) > CInt(outSetting(199)) Then

                                                    System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                                    Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                                        objWriter.WriteLine(1)
                                                    End Using
                                                    nnOrderNum = 1

                                                Else
                                                    If strcontent > CInt(outSetting(199)) Then
                                                        System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                                        Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                                            objWriter.WriteLine(0)
                                                        End Using
                                                    End If
                                                    ' For example, with a limit of 50, a file holding 50
                                                    ' is rewritten as 50 and prints 50. A file holding
                                                    ' 51 was reset above and prints 1.
                                                    filew = strcontent
                                                    System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                                    Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                                        objWriter.WriteLine(filew)
                                                    End Using
                                                    nnOrderNum = CInt(filew)
                                                End If
                                            End If
                                        End If
                                    End If

                                    Report.SetParameterValue("OrderNumber", nnOrderNum)
                                    ' PrinterName shows the secondary printer because this row's
                                    ' category printer is empty.
                                    Report.SetParameterValue("PrinterName", Sub_Cat_Inf.Rows(i)("Secondary_Printer").ToString)

                                    If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                        If PrintOrderWithTDSLanguage = 1 Then
                                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                                            Report.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                                        Else
                                            Report.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                            Report.SetParameterValue("OrderType", " طاولة ")
                                        End If
                                    Else
                                        If PrintOrderWithTDSLanguage = 1 Then
                                            If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                                            ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                                            ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                                            ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                                            Else
                                                Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))

                                            End If
                                        Else
                                            If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                            ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                            ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                            ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                            Else
                                                Report.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                                            End If
                                        End If
                                        If PrintOrderWithTDSLanguage = 1 Then
                                            Report.SetParameterValue("OrderType", "")
                                        Else
                                            Report.SetParameterValue("OrderType", "")
                                        End If
                                    End If
                                    Try
                                        Report.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                                    Catch ex As Exception

                                        Try
                                            Dim ReportPrinters As Object
                                            Dim searcherr As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                            Dim collectionn As System.Management.ManagementObjectCollection = searcherr.Get()

                                            For Each printer As System.Management.ManagementObject In collectionn
                                                ReportPrinters = printer("name")
                                                Report.PrintOptions.PrinterName = ReportPrinters

                                            Next
                                        Catch ex2 As Exception

                                        End Try

                                    End Try

                                    If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then

                                        Dim copyIndex As Integer
                                        ' Here delivery copies go out as separate one-copy jobs. A
                                        ' count of 0 or less prints nothing.
                                        For copyIndex = 1 To NumberOfPtintDeliveryInvoice Step 1
                                            Report.PrintToPrinter(1, True, 0, 0)
                                        Next
                                    Else
                                        ' A non-delivery order prints a single copy, and no
                                        ' setting changes that count on this path.
                                        Report.PrintToPrinter(1, True, 0, 0)

                                    End If
                                    Report.Close()
                                    Report.Dispose()
                                    GC.Collect()
                                    tblInoice.Dispose()

                                End If
                            Else
                                ' These instances are replaced on every later row of this path,
                                ' even when the comparison below then prints nothing.
                                NewRep = New InvoiceCrystal
                                NewRepArb = New InvoiceCrystalArabic


                                ' Adjacency rule as for category printers, but comparing
                                ' Secondary_Printer, unless the previous row went through its
                                ' category printer.
                                If Not Sub_Cat_Inf.Rows(i - 1)("Sub_Cat_Printer").ToString = "" OrElse Not Sub_Cat_Inf.Rows(i)("Secondary_Printer").ToString = Sub_Cat_Inf.Rows(i - 1)("Secondary_Printer").ToString Then


                                    ' Only the secondary printer slot is filled, matching the
                                    ' row-0 call on this path, with the same fixed -1 and 0
                                    ' arguments.
                                    Get_LastInvoiceInformation(nOrderNum, tblInoice, PosNo, "", Sub_Cat_Inf.Rows(i)("Secondary_Printer").ToString, -1, 0, r_CompID, r_BranchID)
                                    If tblInoice.Rows.Count > 0 Then
                                        Dim Report As ReportDocument = New ReportDocument
                                        If PrintOrderWithTDSLanguage = 1 Then

                                            ' Language 1 fills the same eight labels as the other
                                            ' tickets. The InvoiceCrystalArabic branch below binds
                                            ' the data with no formula field set.
                                            NewRep.SetDataSource(tblInoice)
                                            Report = NewRep

                                            Report.DataDefinition.FormulaFields("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
                                            Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                            Report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                                            Report.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                                            Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                            Report.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                                            Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                            Report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                                        Else

                                            NewRepArb.SetDataSource(tblInoice)
                                            Report = NewRepArb

                                        End If

                                        If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                            nnOrderNum = nTableNumber
                                        Else
                                            ' The current order number is fetched for each ticket.
                                            ' It is printed directly whenever it is at or below
                                            ' the limit, or when the limit is 0.
                                            nnOrderNum = Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                                            Dim outSetting() As String = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)
                                            If nnOrderNum > CInt(outSetting(199)) And Not CInt(outSetting(199)) = 0 Then

                                                Dim filer As String
                                                If Not IO.Directory.GetLastWriteTime(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt").ToShortDateString = Date.Now.ToShortDateString() Then
                                                    System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                                End If

                                                filer = IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt"


                                                ' A file missing here, for example one deleted as
                                                ' stale just above, is created with 1, and this
                                                ' ticket prints 1.
                                                If Not System.IO.File.Exists(filer) Then

                                                    Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                                        objWriter.WriteLine(1)
                                                    End Using
                                                    nnOrderNum = 1

                                                Else

                                                    ' Read only: the counter is not advanced here.
                                                    Dim objReader As New System.IO.StreamReader(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                                    Dim strcontent As String = objReader.ReadLine
                                                    objReader.Close()

                                                    nnOrderNum = CInt(strcontent)

                                                End If
                                            End If
                                        End If

                                        Report.SetParameterValue("OrderNumber", nnOrderNum)
                                        Report.SetParameterValue("PrinterName", Sub_Cat_Inf.Rows(i)("Secondary_Printer").ToString)

                                        If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                                            If PrintOrderWithTDSLanguage = 1 Then
                                                Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                                                Report.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                                            Else
                                                Report.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                                                Report.SetParameterValue("OrderType", " طاولة ")
                                            End If
                                        Else
                                            If PrintOrderWithTDSLanguage = 1 Then
                                                If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                                    Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
                                                ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                                    Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
                                                ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                                    Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
                                                ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                                    Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
                                                Else
                                                    Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))

                                                End If
                                            Else
                                                If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                                    Report.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")
                                                ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                                    Report.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")
                                                ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                                    Report.SetParameterValue("ShortNameOfTheNumbering", " سفري ")
                                                ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                                    Report.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")
                                                Else
                                                    Report.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")

                                                End If
                                            End If
                                            If PrintOrderWithTDSLanguage = 1 Then
                                                Report.SetParameterValue("OrderType", "")
                                            Else
                                                Report.SetParameterValue("OrderType", "")
                                            End If
                                        End If
                                        Try
                                            Report.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                                        Catch ex As Exception

                                            Try
                                                Dim ReportPrinters As Object
                                                Dim searcherr As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                                                Dim collectionn As System.Management.ManagementObjectCollection = searcherr.Get()

                                                For Each printer As System.Management.ManagementObject In collectionn
                                                    ReportPrinters = printer("name")
                                                    Report.PrintOptions.PrinterName = ReportPrinters

                                                Next
                                            Catch ex2 As Exception

                                            End Try

                                        End Try
                                        ' Here delivery copies go in one collated call, whereas
                                        ' row 0 on this path sends them as separate one-copy jobs.
                                        If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                            Report.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                                        Else
                                            Report.PrintToPrinter(1, True, 0, 0)

                                        End If
                                        Report.Close()
                                        Report.Dispose()
                                        GC.Collect()
                                        tblInoice.Dispose()

                                    End If
                                End If
                            End If

                        End If
                    End If

                Next i


            End If
        Else
            ' The combined path fetches the whole invoice once, with both printer slots empty, and
            ' prints at most one ticket.
            NewRep = New InvoiceCrystal
            NewRepArb = New InvoiceCrystalArabic

            ' Both printer arguments are empty here, unlike the per-printer calls in the split
            ' path.
            Get_LastInvoiceInformation(nOrderNum, tblInoice, PosNo, "", "", -1, 0, r_CompID, r_BranchID)

            ' Both delivery report instances are created on every combined call, before it is
            ' known whether the invoice has lines.
            Dim DeliveryCrys As DeliveryCrystalWithOutTDS = New DeliveryCrystalWithOutTDS
            Dim DeliveryCrysArab As DeliveryCrystalWithOutTDSArabic = New DeliveryCrystalWithOutTDSArabic
            ' An invoice with no lines prints nothing. It leaves the counter file and IsInHoldT
            ' untouched and does not dispose tblInoice.
            If tblInoice.Rows.Count > 0 Then


                Dim Report As ReportDocument = New ReportDocument
                ' Language 1 uses InvoiceCrystal with the same eight label formulas as the split
                ' path.
                If PrintOrderWithTDSLanguage = 1 Then

                    NewRep.SetDataSource(tblInoice)
                    Report = NewRep

                    Report.DataDefinition.FormulaFields("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
                    Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    Report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                    Report.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
                    Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                    Report.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
                    Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                    Report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                Else

                    If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                        If PrintDeliveryLanguage = 1 Then

                            DeliveryCrys.SetDataSource(tblInoice)
                            Report = DeliveryCrys
                        Else
                            DeliveryCrysArab.SetDataSource(tblInoice)
                            Report = DeliveryCrysArab

                            Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        End If
                    End If
                    ' Report is assigned NewRepArb here for every order type, so in any language
                    ' other than 1 the combined ticket prints with InvoiceCrystalArabic.
                    NewRepArb.SetDataSource(tblInoice)
                    Report = NewRepArb

                End If
                ' Order number is chosen before the limit check below, which applies to either
                ' choice.
                If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                    nnOrderNum = nTableNumber
                Else
                    nnOrderNum = Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)

                End If

                ' This array is read at indexes 0, 3, 157 and 199 in the counter step and at 24 in
                ' the print check, so it needs at least 200 entries.
                Dim outSetting() As String = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)
                ' Unlike the split paths, the limit check runs after the table-number choice. A
                ' table number above the limit is therefore replaced by the counter as well.
                If nnOrderNum > CInt(outSetting(199)) And Not CInt(outSetting(199)) = 0 Then

                    Dim filer As String
                    If Not IO.Directory.GetLastWriteTime(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt").ToShortDateString = Date.Now.ToShortDateString() Then
                        System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                    End If
                    filer = IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt"
                    If Not System.IO.File.Exists(filer) Then

                        Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                            objWriter.WriteLine(1)
                        End Using
                        ' A missing or stale file gives ticket 1 with no increment and no hold
                        ' step. So when the limit is exceeded, the first combined ticket of the
                        ' day always shows 1.
                        nnOrderNum = 1

                    Else

                        Dim objReader As New System.IO.StreamReader(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                        Dim strcontent As String = objReader.ReadLine

                        objReader.Close()

                        ' At or above the limit the counter wraps to 1 and that number is printed.
                        If Not (CInt(strcontent) < CInt(outSetting(199))) Then

                            System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                            ' Assigning the Integer 1 to the String variable stores the text 1,
                            ' which is written to the file and converted back for the ticket. The
                            ' hold step below starts from this value.
                            strcontent = 1
                            Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                objWriter.WriteLine(strcontent)
                            End Using
                            nnOrderNum = CInt(strcontent)


                        Else

                            ' The counter advances only when setting 0, 3 or 157 is on. The split
                            ' path uses 24 instead of 3. With none on and no hold, the file is not
                            ' rewritten and the ticket keeps the number from
                            ' Get_CurrentOrderNumber.
                            If CBool(outSetting(0)) Or CBool(outSetting(3)) Or CBool(outSetting(157)) Then

                                ' The text is added to as a number and stored back as text. For
                                ' example, a limit of 20 and a file holding 19 with setting 3 on
                                ' write 20 and print 20, and the next print wraps to 1.
                                strcontent = strcontent + 1
                                System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                                Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                    objWriter.WriteLine(strcontent)
                                End Using
                                nnOrderNum = CInt(strcontent)

                            End If

                        End If

                        ' A pending hold adds one more step and then clears the flag, so it
                        ' affects just one ticket. For example, with a limit of 99, a file holding
                        ' 10, setting 0 on and IsInHoldT set, the ticket shows 12. After a wrap,
                        ' strcontent is 1 and the ticket shows 2.
                        If IsInHoldT Then

                            ' The hold step runs after either branch above and has no limit check
                            ' of its own, so it can take the counter past the limit. With a limit
                            ' of 20, a file holding 19 and setting 3 on, the ticket shows 21, and
                            ' the next print reads 21 and wraps to 1.
                            strcontent = strcontent + 1
                            System.IO.File.Delete(IO.Directory.GetCurrentDirectory() & "\" & "InvoiceCount.txt")
                            Using objWriter As System.IO.StreamWriter = System.IO.File.CreateText(filer)
                                objWriter.WriteLine(strcontent)
                            End Using
                            nnOrderNum = CInt(strcontent)
                            ' IsInHoldT is cleared only here. When the limit test fails or the
                            ' file was just created, this block is not reached, so the flag stays
                            ' set and adds its step to a later ticket.
                            IsInHoldT = False

                        End If
                    End If
                End If

                ' OrderNumber receives the value settled above, which after the counter step may
                ' include the hold increment.
                Report.SetParameterValue("OrderNumber", nnOrderNum)
                ' Combined tickets have no single printer, so the parameter gets a blank.
                Report.SetParameterValue("PrinterName", " ")


                ' The table condition is evaluated again, so a table number that the counter
                ' replaced above still gets the table wording, printed alongside the counter
                ' value.
                If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                    If PrintOrderWithTDSLanguage = 1 Then
                        Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                        Report.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                    Else
                        Report.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                        Report.SetParameterValue("OrderType", " طاولة ")
                    End If
                Else

                    If PrintOrderWithTDSLanguage = 1 Then
                        If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))

                        ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))

                        ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))

                        ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))

                        Else
                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))

                        End If
                    Else


                        If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                            Report.SetParameterValue("ShortNameOfTheNumbering", " توصيل ")

                        ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                            Report.SetParameterValue("ShortNameOfTheNumbering", " طاولة ")

                        ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                            Report.SetParameterValue("ShortNameOfTheNumbering", " سفري ")

                        ElseIf tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                            Report.SetParameterValue("ShortNameOfTheNumbering", " تواصي ")

                        Else

                            Report.SetParameterValue("ShortNameOfTheNumbering", "طاولة مدفوعة")
                        End If
                    End If

                    If PrintOrderWithTDSLanguage = 1 Then
                        Report.SetParameterValue("OrderType", "")
                    Else
                        Report.SetParameterValue("OrderType", "")
                    End If
                End If
                Try
                    Report.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
                Catch ex As Exception

                    ' Same printer fallback as in the split path: the last WQL match wins and
                    ' failures are ignored.
                    Try
                        Dim ReportPrinters As Object
                        Dim searcherr As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'") & "%'")
                        Dim collectionn As System.Management.ManagementObjectCollection = searcherr.Get()

                        For Each printer As System.Management.ManagementObject In collectionn
                            ReportPrinters = printer("name")
                            Report.PrintOptions.PrinterName = ReportPrinters

                        Next
                    Catch ex2 As Exception

                    End Try

                End Try
                ' A ticket with a table number prints only when setting 24 converts to True.
                ' nTableNumber of -1 means no table, and such a ticket always prints.
                If nTableNumber = -1 Or (outSetting(24) And Not nTableNumber = -1) Then
                    ' This is reached only when the check above passes. When it fails, nothing
                    ' prints, yet the counter file has already been rewritten or advanced above.
                    If tblInoice.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                        ' Delivery prints the delivery copy count and everything else prints one
                        ' copy, every page.
                        Report.PrintToPrinter(NumberOfPtintDeliveryInvoice, True, 0, 0)
                    Else
                        ' A non-delivery combined ticket prints one copy, and setting 155 is not
                        ' read on this path.
                        Report.PrintToPrinter(1, True, 0, 0)

                    End If
                End If
                ' Cleanup runs whether or not the setting-24 check let the ticket print, so the
                ' report and tblInoice are released for every invoice that had lines.
                Report.Close()
                Report.Dispose()
                GC.Collect()
                tblInoice.Dispose()
            End If

        End If
    End Sub

End Class
