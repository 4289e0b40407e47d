' Prints a sales receipt for one invoice through Crystal Reports, choosing among English and
' Arabic layouts for delivery, taxed and untaxed orders. The single method first works out the
' number to print, then loads the invoice data into a DataTable whose first row drives the later
' choices: the layout, the caption formulas, the order-type parameter and the number of copies.
' When that number passes a limit from the program settings, a counter kept in InvoiceCount.txt in
' the working directory replaces it, and that counter restarts each day. The printer name comes
' from shared settings, with a WMI name search as fallback, and the report is closed and disposed
' after printing.
Imports POSDataAccess
Imports POSDataAccess.SharedModule
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Management
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Net.WebRequestMethods

Partial Public Class PrintCrystalReport

    Private Shared d As Decimal


    ''' <summary>
    ''' Builds and prints the receipt for InvoiceID. The flags isTable, Proforma and CustomerTaxFree
    ''' pick where the number and the data come from. Errors anywhere, including an empty data
    ''' table, are caught at the end and shown in a message box, so nothing is thrown back to the
    ''' caller.
    ''' </summary>
    Public Shared Sub PrintOrder_PriceWithoutTDS_Print(ByVal OrderNo As Boolean, ByVal isTable As Boolean, ByVal InvoiceID As Integer, ByVal point_No As Integer, ByVal SellTimeAndDate As String, ByVal CompanyIncludeTax As Boolean, Optional ByVal Proforma As Boolean = False, Optional ByVal CustomerTaxFree As Boolean = False)
        Try

            Dim _orderNumber As Integer = 0


            ' For non-table sales, an empty SellTimeAndDate asks for the current order number
            ' since the shared StartTime. Any other value asks for the number on that specific
            ' date; both lookups are scoped by company and branch.
            If isTable = False Then
                If SellTimeAndDate = "" Then
                    _orderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                Else
                    _orderNumber = PrintCrystalReportDataAcces.Get_OrderNumberOnAspecificDate(SellTimeAndDate, r_CompID, r_BranchID)
                End If

            Else
                ' For table orders the incoming InvoiceID is printed as the number, and the
                ' receipt data is loaded for the invoice returned by GetMaxInvoice; a proforma's
                ' is the table's own pending invoice, numbered as the table.
                _orderNumber = InvoiceID
                ' After this line a non-proforma table receipt prints the table's InvoiceID as its
                ' number but loads its rows for the invoice returned by GetMaxInvoice.
                If Not Proforma Then InvoiceID = PrintCrystalReportDataAcces.GetMaxInvoice(r_CompID, r_BranchID)

            End If

            ' The settings are read for the shared PointNumber rather than point_No. Index 199
            ' holds the order-number limit used below, and index 26 holds the default delivery
            ' copy count.
            Dim settings As String() = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)

            Dim table As New DataTable
            ' A proforma loads its data with the tax-free flag and no point filter. A normal
            ' receipt passes the point number and fixed "-1" and ":" arguments to the full tax
            ' query. Either way, row 0 must exist, because the code below reads it without
            ' checking.
            table = If(Proforma, SalesReportMaker.PreGetAllInformationAboutTax(CompanyIncludeTax, CustomerTaxFree, InvoiceID), SalesReportMaker.GetAllInformationAboutTax(CompanyIncludeTax, InvoiceID, "-1", "-1", ":", ":", point_No))
            ' This starts as an empty ReportDocument and is replaced by exactly one of the six
            ' typed reports created below. Only the chosen one gets a data source.
            Dim myreport As New ReportDocument

            Dim InvoicePriceWithOutTDSReort As New InvoicePriceWithOutTDS
            Dim InvoicePriceWithOutTDSNUReort As New InvoicePriceWithOutTDSNU
            Dim DeliveryInvoiceReort As New DeliveryCrystalWithOutTDS1

            ''''arabic
            Dim InvoicePriceWithOutTDSArabicReort As New InvoicePriceWithOutTDSArabic
            Dim InvoicePriceWithOutTDSArabicNUReort As New InvoicePriceWithOutTDSArabicNU
            Dim DeliveryInvoiceArabicReort As New DeliveryCrystalWithOutTDSArabic


            ' Non-delivery orders are handled here. Comp_UnderTax in the first row picks the taxed
            ' or untaxed layout, and PrintOrderWithOutTDSLanguage equal to 1 picks English over
            ' Arabic.
            If table.Rows(0)("Order_Type_No") <> OrderType.Delivery Then 'Order not delivery

                If table.Rows(0)("Comp_UnderTax") = True Then ' Company include Tax
                    If PrintOrderWithOutTDSLanguage = 1 Then 'english
                        InvoicePriceWithOutTDSReort.SetDataSource(table)
                        myreport = InvoicePriceWithOutTDSReort
                        ' Each caption is wrapped in single quotes so the formula text becomes a
                        ' Crystal string literal. ChangeReports supplies the text, so captions can
                        ' change without editing the report file.
                        myreport.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                        myreport.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                        myreport.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        myreport.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        myreport.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        myreport.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                        myreport.DataDefinition.FormulaFields("lblP").Text = "'" & ChangeReports("lblP") & "'"
                        myreport.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                        myreport.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                        myreport.DataDefinition.FormulaFields("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
                        myreport.DataDefinition.FormulaFields("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
                        myreport.DataDefinition.FormulaFields("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
                        myreport.DataDefinition.FormulaFields("lblSubTotal").Text = "'" & ChangeReports("lblSubTotal") & "'"
                        myreport.DataDefinition.FormulaFields("lblTax").Text = "'" & ChangeReports("lblTax") & "'"
                        myreport.DataDefinition.FormulaFields("lblService").Text = "'" & ChangeReports("lblService") & "'"

                        myreport.DataDefinition.FormulaFields("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"

                    Else
                        ' The Arabic taxed layout receives only its data source here; none of its
                        ' caption formulas are set.
                        InvoicePriceWithOutTDSArabicReort.SetDataSource(table)
                        myreport = InvoicePriceWithOutTDSArabicReort
                    End If

                Else


                    ' The untaxed English layout sets the same captions as the taxed one except
                    ' lblSubTotal and lblTax.
                    If PrintOrderWithOutTDSLanguage = 1 Then 'english
                        InvoicePriceWithOutTDSNUReort.SetDataSource(table)
                        myreport = InvoicePriceWithOutTDSNUReort
                        myreport.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                        myreport.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                        myreport.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        myreport.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        myreport.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        myreport.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                        myreport.DataDefinition.FormulaFields("lblP").Text = "'" & ChangeReports("lblP") & "'"
                        myreport.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                        myreport.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                        myreport.DataDefinition.FormulaFields("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
                        myreport.DataDefinition.FormulaFields("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
                        myreport.DataDefinition.FormulaFields("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
                        myreport.DataDefinition.FormulaFields("lblService").Text = "'" & ChangeReports("lblService") & "'"
                        myreport.DataDefinition.FormulaFields("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"


                    Else
                        InvoicePriceWithOutTDSArabicNUReort.SetDataSource(table)
                        myreport = InvoicePriceWithOutTDSArabicNUReort
                    End If

                End If


            End If
            ' The counter file is used only when the limit in setting 199 is non-zero and the
            ' database number exceeds it. Example: with a limit of 100 and a database number of
            ' 150, the number printed comes from the file instead of being 150.
            If _orderNumber > CInt(settings(199)) And CInt(settings(199)) <> 0 Then
                ' The dates are compared as short date strings, so a file last written on any
                ' earlier day is deleted and counting restarts. If the file is missing,
                ' File.Delete does not throw, so this step is harmless.
                If Directory.GetLastWriteTime(Directory.GetCurrentDirectory() & "\InvoiceCount.txt").ToShortDateString <> Date.Now.ToShortDateString Then
                    System.IO.File.Delete(Directory.GetCurrentDirectory() & "\InvoiceCount.txt")
                End If


                ' Local string that holds file path.
                Dim sFilePath As String = Directory.GetCurrentDirectory() & "\InvoiceCount.txt"
                ' The first number past the limit on a given day creates the file with 1 and
                ' prints 1.
                If Not System.IO.File.Exists(sFilePath) Then

                    ' Create a file to write to. 
                    Using sw As StreamWriter = System.IO.File.CreateText(sFilePath)
                        sw.WriteLine(1)
                    End Using

                    _orderNumber = 1
                Else

                    ' This reader is closed explicitly below rather than by a Using block. The
                    ' file must be closed before the same path is deleted and recreated.
                    Dim sr As StreamReader = New StreamReader(Directory.GetCurrentDirectory() & "\InvoiceCount.txt")

                    ' Read the first line of text.
                    Dim line As String = sr.ReadLine()
                    ' The line read is a string, and adding 1 to it relies on implicit numeric
                    ' conversion. Text that is not a number throws, and the outer Catch reports
                    ' it.
                    _orderNumber = line + 1
                    ' Close the stream.
                    sr.Close()
                    ' This resets the counter once the next value would pass the limit. The check
                    ' that follows then decides the final value and rewrites the file.
                    If line + 1 > CInt(settings(199)) Then
                        System.IO.File.Delete(Directory.GetCurrentDirectory() & "\InvoiceCount.txt")
                        ' Create a file to write to. 
                        Using sw As StreamWriter = System.IO.File.CreateText(sFilePath)
                            sw.WriteLine(1)
                        End Using
                        _orderNumber = 1
                    End If

                    ' Example with a limit of 100: a stored 57 is rewritten as 58 and 58 is
                    ' printed. A stored 100 is reset to 1 and 1 is printed.
                    If CInt(line) >= CInt(settings(199)) Then
                        System.IO.File.Delete(Directory.GetCurrentDirectory() & "\InvoiceCount.txt")
                        ' Create a file to write to. 
                        Using sw As StreamWriter = System.IO.File.CreateText(sFilePath)
                            sw.WriteLine(1)
                        End Using
                        _orderNumber = 1
                    Else
                        line = line + 1
                        System.IO.File.Delete(Directory.GetCurrentDirectory() & "\InvoiceCount.txt")
                        ' Create a file to write to. 
                        Using sw As StreamWriter = System.IO.File.CreateText(sFilePath)
                            sw.WriteLine(line)
                        End Using
                        _orderNumber = line

                    End If

                End If

            End If
            If table.Rows(0)("Order_Type_No") = OrderType.Delivery Then 'delivery
                'invoice delivery
                If PrintDeliveryLanguage = 1 Then 'English
                    DeliveryInvoiceReort.SetDataSource(table)
                    myreport = DeliveryInvoiceReort
                    myreport.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                    myreport.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                    myreport.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                    myreport.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                    myreport.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                    myreport.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                    myreport.DataDefinition.FormulaFields("lblP").Text = "'" & ChangeReports("lblP") & "'"
                    myreport.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                    myreport.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                    myreport.DataDefinition.FormulaFields("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
                    myreport.DataDefinition.FormulaFields("lblService").Text = "'" & ChangeReports("lblService") & "'"
                    myreport.DataDefinition.FormulaFields("lblTax").Text = "'" & ChangeReports("lblTax") & "'"
                    myreport.DataDefinition.FormulaFields("lblSubTotal").Text = "'" & ChangeReports("lblSubTotal") & "'"
                    myreport.DataDefinition.FormulaFields("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
                    myreport.DataDefinition.FormulaFields("lblDelivery").Text = "'" & ChangeReports("lblDelivery") & "'"
                    myreport.DataDefinition.FormulaFields("lblCustomerPhone").Text = "'" & ChangeReports("lblCustomerPhone") & "'"
                    myreport.DataDefinition.FormulaFields("lblCustomerAdd").Text = "'" & ChangeReports("lblCustomerAdd") & "'"
                    myreport.DataDefinition.FormulaFields("lblDriverName").Text = "'" & ChangeReports("lblDriverName") & "'"
                    myreport.DataDefinition.FormulaFields("lblDeliveryHash").Text = "'" & ChangeReports("lblDeliveryHash") & "'"

                Else
                    DeliveryInvoiceArabicReort.SetDataSource(table)
                    myreport = DeliveryInvoiceArabicReort

                    myreport.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                End If

            End If
            ' This is the final OrderNumber value for delivery receipts. Non-delivery receipts may
            ' override it just below.
            myreport.SetParameterValue("OrderNumber", _orderNumber)
            If table.Rows(0)("Order_Type_No") <> OrderType.Delivery Then
                ' When nR_ID is -1, the computed number is kept and a caption is chosen for an
                ' order or a table. For any other nR_ID, the shared _R_TableNumber and
                ' _R_ShortNameOfTheNumbering replace both.
                If nR_ID = -1 Then
                    myreport.SetParameterValue("OrderNumber", _orderNumber)


                    ' The English layouts take the numbering caption through the OrderType
                    ' parameter, while the Arabic layouts take it through ShortNameOfTheNumbering.
                    If Not isTable Then ' order
                        If PrintOrderWithOutTDSLanguage = 1 Then  'English
                            myreport.SetParameterValue("OrderType", ChangeReports("ParamOrderHash"))
                        Else
                            myreport.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطلب")
                        End If


                    Else 'table
                        If PrintOrderWithOutTDSLanguage = 1 Then  'English
                            myreport.SetParameterValue("OrderType", ChangeReports("ParamTableHash"))
                        Else
                            myreport.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                        End If

                    End If

                Else

                    myreport.SetParameterValue("OrderNumber", _R_TableNumber)
                    myreport.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)

                End If
            End If


            ' For English receipts this block sets OrderType again, replacing the value set above,
            ' based on the order type in row 0. Any type that is not Delivery, Table, TakeAway or
            ' Order gets the paid-table caption.
            If Not table.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                If PrintOrderWithOutTDSLanguage = 1 Then
                    If table.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                        myreport.SetParameterValue("OrderType", ChangeReports("ParamDelivery"))
                    ElseIf table.Rows(0)("Order_Type_No") = OrderType.Table Then
                        myreport.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                    ElseIf table.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                        myreport.SetParameterValue("OrderType", ChangeReports("ParamTakeAway"))
                    ElseIf table.Rows(0)("Order_Type_No") = OrderType.Order Then
                        myreport.SetParameterValue("OrderType", ChangeReports("ParamOrder"))
                    Else
                        myreport.SetParameterValue("OrderType", ChangeReports("ParamPaidTable"))
                    End If
                Else
                    ' The Arabic layouts receive fixed Arabic captions here instead of
                    ' ChangeReports text.
                    If table.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                        myreport.SetParameterValue("OrderType", " توصيل ")
                    ElseIf table.Rows(0)("Order_Type_No") = OrderType.Table Then
                        myreport.SetParameterValue("OrderType", " طاولة ")
                    ElseIf table.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                        myreport.SetParameterValue("OrderType", " سفري ")

                    ElseIf table.Rows(0)("Order_Type_No") = OrderType.Order Then
                        myreport.SetParameterValue("OrderType", " تواصي ")
                    Else
                        myreport.SetParameterValue("OrderType", "طاولة مدفوعة")
                    End If

                End If
            End If


            Try
                ' Assigning a printer name that the engine cannot resolve throws. That exception
                ' leads into the WMI search below.
                myreport.PrintOptions.PrinterName = PrintOrderWithOutTDSPrinterName
            Catch ex As Exception
                Try
                    ' Backslashes and apostrophes are escaped so the configured name can sit
                    ' inside the quoted WQL LIKE pattern. Surrounding the name with % matches any
                    ' installed printer whose name contains it.
                    Dim printerNameFilter As String = PrintOrderWithOutTDSPrinterName.Replace("\", "\\").Replace("'", "\'")
                    Dim moS As ManagementObjectSearcher = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & printerNameFilter & "%'")
                    Dim moC As ManagementObjectCollection = moS.Get

                    ' If several printers match, each assignment replaces the previous one, so the
                    ' last match is used. If none match, the printer name is left unchanged.
                    For Each mo As ManagementObject In moC
                        myreport.PrintOptions.PrinterName = mo("name")
                    Next
                Catch exx As Exception

                End Try

                ' The sale has already been saved at this point. This warning is shown whether or
                ' not the fallback search found a printer.
                MsgBox("تم حفظ البيع بنجاح ولكن تأكد من اسم طابعة")
            End Try

            If table.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                ' Delivery receipts also take the delivery charge and its tax percentage from
                ' shared values.
                myreport.SetParameterValue("DeliveryValue", DeliveryValueInGeneral)
                myreport.SetParameterValue("TaxPerInGeneral", DeliveryTaxPer)


                ' The report is printed as a single copy per call, repeated
                ' NumberOfPtintDeliveryInvoice times. A count of 0 or less prints nothing.
                For F As Integer = 0 To NumberOfPtintDeliveryInvoice - 1
                    ' Prints one collated copy of every page.
                    myreport.PrintToPrinter(1, True, 0, 0)
                Next
                ' After printing, the shared copy count is set back to the value of setting 26. A
                ' count set before this call therefore applies only to this print.
                NumberOfPtintDeliveryInvoice = settings(26)
            Else
                myreport.PrintToPrinter(1, True, 0, 0)

            End If
            ' Closing and disposing release the report engine's resources before the next receipt
            ' is printed. The DataTable is disposed after them.
            myreport.Close()
            myreport.Dispose()
            GC.Collect()

            table.Dispose()
        Catch ex As Exception
            ' Err.Description carries the message of the caught exception. Nothing is retried, so
            ' a failed print is only reported to the user.
            MsgBox(Err.Description)
        End Try
    End Sub


End Class
