' Prints a receipt for one saved invoice through Crystal Reports. It picks one of six report
' templates from three things: whether the order is a delivery, whether the company is under tax,
' and the configured print language. The shared method loads the invoice rows, fills label formula
' fields and report parameters, and can replace the day's order number with a wrapping counter
' kept in InvoiceCount.txt in the current directory. It then sets the printer and prints. Delivery
' receipts also take a fee, a tax and a copy count from the customer's region. Any exception ends
' in a message box, and the report and table are released in a Finally block.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO

Partial Public Class PrintCrystalReport


    ''' <summary>
    ''' SellTimeAndDate picks the day whose order number seeds the receipt, and InvoiceID and
    ''' point_No pick the invoice rows. CompanyIncludeTax is passed through to the query. isTable
    ''' only changes the numbering caption on non-delivery receipts, and only when nR_ID is -1.
    ''' </summary>
    Public Shared Sub PrintOrderDelivaryPriceWithoutTDS_Print(ByVal OrderNo As Boolean, ByVal isTable As Boolean, ByVal InvoiceID As Integer, ByVal point_No As Integer, ByVal SellTimeAndDate As String, ByVal CompanyIncludeTax As Boolean)
        Try
#Region "Variables"
            Dim OrderNumber As Integer

            Dim st As String()
            Dim dt As DataTable
            Dim Report As ReportDocument
            Dim InvoicePriceWithOutTDS As InvoicePriceWithOutTDS
            Dim InvoicePriceWithOutTDSNU As InvoicePriceWithOutTDSNU
            Dim DeliveryCrystalWithOutTDS As DeliveryCrystalWithOutTDS1
            Dim InvoicePriceWithOutTDSArabic As InvoicePriceWithOutTDSArabic
            Dim InvoicePriceWithOutTDSArabicNU As InvoicePriceWithOutTDSArabicNU
            Dim DeliveryCrystalWithOutTDSArabic As DeliveryCrystalWithOutTDSArabic

#End Region
            OrderNumber = 0
            ' This is the starting order number for the day of sale. It may be replaced below by
            ' the file-based counter when a wrap limit is configured.
            OrderNumber = POSDataAccess.PrintCrystalReportDataAcces.Get_OrderNumberOnAspecificDate(SellTimeAndDate, r_CompID, r_BranchID)
            ' The settings come back as a positional string array. Only index 199 is read here: it
            ' is the wrap limit for order numbers, and 0 turns wrapping off.
            st = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)

            dt = New DataTable
            ' Every later step reads dt.Rows(0), so the query must return at least one row. An
            ' empty table throws there, and the outer Catch reports the error without printing.
            dt = SalesReportMaker.GetAllInformationAboutTax(CompanyIncludeTax, InvoiceID, "-1", "-1", ":", ":", point_No) '// Include All Information About This invoice.
            Try
            ' All six templates are built up front, and Report is then pointed at whichever one
            ' the branches choose. Only that one is printed and closed in Finally.
            Report = New ReportDocument
            InvoicePriceWithOutTDS = New InvoicePriceWithOutTDS
            InvoicePriceWithOutTDSNU = New InvoicePriceWithOutTDSNU
            DeliveryCrystalWithOutTDS = New DeliveryCrystalWithOutTDS1
            InvoicePriceWithOutTDSArabic = New InvoicePriceWithOutTDSArabic
            InvoicePriceWithOutTDSArabicNU = New InvoicePriceWithOutTDSArabicNU
            DeliveryCrystalWithOutTDSArabic = New DeliveryCrystalWithOutTDSArabic
            ' Non-delivery receipts use Comp_UnderTax to choose between the full templates and the
            ' NU ones. The NU branch sets no lblSubTotal or lblTax labels.
            If dt.Rows(0).Item("Order_Type_No") <> OrderType.Delivery Then
                If dt.Rows(0).Item("Comp_UnderTax") = True Then
                    If PrintOrderWithOutTDSLanguage = 1 Then
                        InvoicePriceWithOutTDS.SetDataSource(dt)
                        Report = InvoicePriceWithOutTDS
                        ' Each label is wrapped in single quotes so that Crystal evaluates the
                        ' formula as a string literal holding the translated text from
                        ' ChangeReports.
                        Report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                        Report.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                        Report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        Report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                        Report.DataDefinition.FormulaFields("lblP").Text = "'" & ChangeReports("lblP") & "'"

                        Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        Report.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                        Report.DataDefinition.FormulaFields("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
                        Report.DataDefinition.FormulaFields("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
                        Report.DataDefinition.FormulaFields("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
                        Report.DataDefinition.FormulaFields("lblSubTotal").Text = "'" & ChangeReports("lblSubTotal") & "'"
                        Report.DataDefinition.FormulaFields("lblTax").Text = "'" & ChangeReports("lblTax") & "'"
                        Report.DataDefinition.FormulaFields("lblService").Text = "'" & ChangeReports("lblService") & "'"
                        Report.DataDefinition.FormulaFields("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
                    Else
                        ' The Arabic templates get no label overrides, so their built-in captions
                        ' print unchanged.
                        InvoicePriceWithOutTDSArabic.SetDataSource(dt)
                        Report = InvoicePriceWithOutTDSArabic
                    End If
                Else
                    ' Language 1 again means translated labels. The same set as the taxed template
                    ' is filled, minus the subtotal and tax captions.
                    If PrintOrderWithOutTDSLanguage = 1 Then
                        InvoicePriceWithOutTDSNU.SetDataSource(dt)
                        Report = InvoicePriceWithOutTDSNU
                        Report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                        Report.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                        Report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        Report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                        Report.DataDefinition.FormulaFields("lblP").Text = "'" & ChangeReports("lblP") & "'"

                        Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        Report.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                        Report.DataDefinition.FormulaFields("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
                        Report.DataDefinition.FormulaFields("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
                        Report.DataDefinition.FormulaFields("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
                        Report.DataDefinition.FormulaFields("lblService").Text = "'" & ChangeReports("lblService") & "'"
                        Report.DataDefinition.FormulaFields("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
                    Else
                        InvoicePriceWithOutTDSArabicNU.SetDataSource(dt)
                        Report = InvoicePriceWithOutTDSArabicNU
                    End If
                End If

            End If

            ' Wrapping applies only when the day's number exceeds a non-zero limit. For example,
            ' with a limit of 50 and a day number of 53, the printed number comes from the file
            ' counter instead of 53. With a day number of 40, or a limit of 0, the database number
            ' is kept.
            If OrderNumber > CInt(st(199)) And CInt(st(199)) <> 0 Then
                ' A file not written today is deleted, so the counter restarts at 1 on the first
                ' wrapped order of each day. A missing file also fails the date comparison, and
                ' deleting a missing file does not throw.
                If System.IO.Directory.GetLastWriteTime(Directory.GetCurrentDirectory + "\InvoiceCount.txt").ToShortDateString <> Date.Now.ToShortDateString Then
                    File.Delete(Directory.GetCurrentDirectory + "\InvoiceCount.txt")
                End If
                Dim path As String = Directory.GetCurrentDirectory + "\InvoiceCount.txt"
                ' With no counter file, the file is created holding 1 and this receipt is numbered
                ' 1.
                If Not File.Exists(path) Then
                    Using sw As StreamWriter = File.CreateText(path)
                        sw.WriteLine(1)
                    End Using
                    OrderNumber = 1
                Else
                    ' The stored value is read as text and converted. A file holding 7 gives
                    ' OrderNumber 8 before the limit checks below.
                    Dim sr As New StreamReader(Directory.GetCurrentDirectory + "\InvoiceCount.txt")
                    Dim line As String = sr.ReadLine()
                    OrderNumber = CDbl(line) + 1
                    sr.Close()

                    ' This check and the next one both cover a stored value at or past the limit.
                    ' With a limit of 50 and a stored 50, the file is reset to 1 and the number
                    ' becomes 1. With a stored 12, neither check resets, 13 is written back and
                    ' becomes the number.
                    If CDbl(line) + 1 > CInt(st(199)) Then
                        File.Delete(Directory.GetCurrentDirectory + "\InvoiceCount.txt")
                        Using sw As StreamWriter = File.CreateText(path)
                            sw.WriteLine(1)
                        End Using
                        OrderNumber = 1
                    End If

                    If CInt(line) >= CInt(st(199)) Then
                        File.Delete(Directory.GetCurrentDirectory + "\InvoiceCount.txt")
                        Using sw As StreamWriter = File.CreateText(path)
                            sw.WriteLine(1)
                        End Using
                        OrderNumber = 1
                    Else
                        ' The file is deleted and recreated rather than overwritten, so it always
                        ' holds exactly one line, the last number used.
                        line = CDbl(line) + 1
                        File.Delete(Directory.GetCurrentDirectory + "\InvoiceCount.txt")
                        Using sw As StreamWriter = File.CreateText(path)
                            sw.WriteLine(line)
                        End Using
                        OrderNumber = CInt(line)
                    End If

                End If

            End If


            ' Delivery receipts replace whatever template was picked above, since the non-delivery
            ' branch never assigns Report for a delivery. The English delivery template gets the
            ' extra customer, phone, address and driver labels.
            If dt.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                If PrintDeliveryLanguage = 1 Then
                    DeliveryCrystalWithOutTDS.SetDataSource(dt)
                    Report = DeliveryCrystalWithOutTDS
                    Report.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
                    Report.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                    Report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                    Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                    Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                    Report.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
                    Report.DataDefinition.FormulaFields("lblP").Text = "'" & ChangeReports("lblP") & "'"
                    Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    Report.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
                    Report.DataDefinition.FormulaFields("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
                    Report.DataDefinition.FormulaFields("lblService").Text = "'" & ChangeReports("lblService") & "'"
                    Report.DataDefinition.FormulaFields("lblTax").Text = "'" & ChangeReports("lblTax") & "'"
                    Report.DataDefinition.FormulaFields("lblSubTotal").Text = "'" & ChangeReports("lblSubTotal") & "'"
                    Report.DataDefinition.FormulaFields("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
                    Report.DataDefinition.FormulaFields("lblDelivery").Text = "'" & ChangeReports("lblDelivery") & "'"
                    Report.DataDefinition.FormulaFields("lblCustomerPhone").Text = "'" & ChangeReports("lblCustomerPhone") & "'"
                    Report.DataDefinition.FormulaFields("lblCustomerAdd").Text = "'" & ChangeReports("lblCustomerAdd") & "'"
                    Report.DataDefinition.FormulaFields("lblDriverName").Text = "'" & ChangeReports("lblDriverName") & "'"
                    Report.DataDefinition.FormulaFields("lblDeliveryHash").Text = "'" & ChangeReports("lblDeliveryHash") & "'"

                Else
                    DeliveryCrystalWithOutTDSArabic.SetDataSource(dt)
                    Report = DeliveryCrystalWithOutTDSArabic
                    Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                End If
            End If


            ' OrderNumber is set for every template here. For non-delivery receipts the block
            ' below may set it again or overwrite it.
            Report.SetParameterValue("OrderNumber", OrderNumber)

            If dt.Rows(0).Item("Order_Type_No") <> OrderType.Delivery Then
                ' When nR_ID is -1, the number printed is the computed one, captioned as an order
                ' or a table number according to isTable. Language 1 takes that caption from
                ' ChangeReports, and any other language uses a fixed Arabic caption.
                If nR_ID = -1 Then
                    Report.SetParameterValue("OrderNumber", OrderNumber)
                    If isTable = False Then
                        If PrintOrderWithOutTDSLanguage = 1 Then
                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrderHash"))
                        Else
                            Report.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطلب")
                        End If
                    Else
                        If PrintOrderWithOutTDSLanguage = 1 Then
                            Report.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTableHash"))
                        Else
                            Report.SetParameterValue("ShortNameOfTheNumbering", ": رقم الطاولة")
                        End If
                    End If
                Else
                    ' Otherwise the number and caption come from the shared _R_TableNumber and
                    ' _R_ShortNameOfTheNumbering values, replacing the computed order number.
                    Report.SetParameterValue("OrderNumber", _R_TableNumber)
                    Report.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                End If
            End If

            ' The OrderType caption is set only on non-delivery receipts. Each known type maps to
            ' a translated or fixed Arabic caption.
            If Not dt.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                If PrintOrderWithOutTDSLanguage = 1 Then

                    If dt.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                        Report.SetParameterValue("OrderType", ChangeReports("ParamDelivery"))
                    ElseIf dt.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                        Report.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                    ElseIf dt.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                        Report.SetParameterValue("OrderType", ChangeReports("ParamTakeAway"))
                    ElseIf dt.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                        Report.SetParameterValue("OrderType", ChangeReports("ParamOrder"))
                    Else
                        ' Any type value not matched above falls through to the paid-table
                        ' caption.
                        Report.SetParameterValue("OrderType", ChangeReports("ParamPaidTable"))
                    End If
                Else
                    If dt.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                        Report.SetParameterValue("OrderType", " توصيل ")
                    ElseIf dt.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                        Report.SetParameterValue("OrderType", " طاولة ")
                    ElseIf dt.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                        Report.SetParameterValue("OrderType", " سفري ")
                    ElseIf dt.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                        Report.SetParameterValue("OrderType", " تواصي ")
                    Else
                        Report.SetParameterValue("OrderType", "طاولة مدفوعة")
                    End If
                End If
            End If

            Try
                ' Assigning an unknown printer name throws, which leads to the fallback search.
                Report.PrintOptions.PrinterName = PrintOrderWithOutTDSPrinterName
            Catch ex As Exception
                Try
                    ' Backslashes and single quotes are escaped so the name can sit inside a WQL
                    ' string literal. The surrounding % wildcards turn the query into a substring
                    ' match on installed printer names.
                    Dim printerFilter As String = If(PrintOrderWithOutTDSPrinterName, "").Replace("\", "\\").Replace("'", "\'")
                    Dim printerSearcher As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & printerFilter & "%'")
                    Dim printerCollection As System.Management.ManagementObjectCollection = printerSearcher.Get()
                    ' Each match overwrites the printer name, so the last match wins. If nothing
                    ' matches or the query fails, the printer setting is left as it was.
                    For Each printer As System.Management.ManagementObject In printerCollection
                        Report.PrintOptions.PrinterName = printer("name")
                    Next
                Catch ex3 As Exception

                End Try
                ' The user sees a warning that the sale was saved but the printer name should be
                ' checked. This happens whenever the first assignment failed, even if the search
                ' found a printer.
                MsgBox("تم حفظ البيع بنجاح ولكن تأكد من اسم طابعة")
            End Try

            If dt.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                ' The customer's region supplies the delivery fee, the delivery tax and how many
                ' extra copies to print. If the region has no row, those parameters stay unset and
                ' only the final single copy prints.
                Dim dtDtiver As DataTable = Region.SelectDriverByRegion(dt.Rows(0).Item("Customer_No"))
                If dtDtiver.Rows.Count > 0 Then
                    Report.SetParameterValue("DeliveryValue", dtDtiver.Rows(0).Item("DeliveryValue"))
                    Report.SetParameterValue("TaxPerInGeneral", dtDtiver.Rows(0).Item("DeliveryTax"))
                    Dim copyIndex As Integer = 0
                    ' The loop prints PrintCount copies, and the line after it always adds one
                    ' more. A PrintCount of 2 gives three receipts, and 0 gives one.
                    For copyIndex = 0 To dtDtiver.Rows(0).Item("PrintCount") - 1
                        Report.PrintToPrinter(1, True, 0, 0)
                    Next
                End If
                ' The arguments mean one copy, collated, with start and end page 0 so that all
                ' pages print.
                Report.PrintToPrinter(1, True, 0, 0)
            Else
                Report.PrintToPrinter(1, True, 0, 0)
            End If


            Finally
                ' Close and Dispose release the report engine's handles for this document. They are
                ' reached whether or not an exception occurred earlier.
                If Report IsNot Nothing Then
                    Report.Close()
                    Report.Dispose()
                End If
                ' A full collection runs after the report is disposed, so report-engine objects no
                ' longer referenced are reclaimed right after each print.
                System.GC.Collect()
                If dt IsNot Nothing Then dt.Dispose()
            End Try
        Catch ex As Exception
            ' Err.Description holds the message of the exception just caught. Every failure,
            ' including a missing invoice row or an unreadable counter file, ends here without
            ' printing.
            MsgBox(Err.Description)
        End Try
    End Sub

End Class
