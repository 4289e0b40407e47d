' Prints customer invoices and kitchen tickets through Crystal Reports, with helpers that build
' QR-code images and look up customer details. Each print routine loads rows through the
' data-access layer and binds them to a report chosen by the language setting. It then fills label
' formulas and parameters, sets the target printer, prints one copy, and closes every report
' object it created. The shared settings PrintOrderWithTDSLanguage, PrintOrderWithTDSPrinterName,
' PrintKitchenPrinterName, r_CompID and r_BranchID steer which report, printer and company/branch
' data are used. Option Strict Off lets the Object values read from DataRows be compared to enums
' and passed to string parameters without casts.
Option Strict Off

Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Management
Imports CrystalDecisions.Shared

Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' Parameters are untyped, so any value is accepted and converted when the data-access calls
    ''' and report parameters consume it.
    ''' </summary>
    Public Shared Sub PrintTheInvoiceByNumberAndDate(InvoiceNumber, SellTimeAndDate, PosNo)
        '--------------------------------------------
        'This Module is called from the invoice printing screen to print invoices from a screen
        ' they used in recall invoice screen and (Invoice details reports)
        '----------------------------------------------
        Dim Report As New InvoiceCrystal
        Dim ReportArabic As New InvoiceCrystalArabic
        Dim OrderNo As Integer = 0

        Dim Dt As New DataTable
        ' The displayed order number is looked up from the sale date and time, separately from the
        ' invoice number used to fetch the invoice rows.
        OrderNo = POSDataAccess.PrintCrystalReportDataAcces.Get_OrderNumberOnAspecificDate(SellTimeAndDate, r_CompID, r_BranchID)

        Dim ReportSource As ReportDocument

        ''====================== New Queries ======================='
        'check this invoice number is paid or un paid
        Dim IsReturned As Integer = 0
        ' Fills Dt with the invoice rows, and later code reads Dt.Rows(0), so it assumes at least
        ' one row is returned.
        POSDataAccess.PrintCrystalReportDataAcces.Get_LastInvoiceInformation(InvoiceNumber, Dt, PosNo, "", "", -1, IsReturned, r_CompID, r_BranchID)

        ' A setting of 1 selects the InvoiceCrystal layout with translated labels; any other value
        ' selects the Arabic layout, whose labels are left as designed.
        If PrintOrderWithTDSLanguage = 1 Then
            Report.SetDataSource(Dt)
            ReportSource = Report

            ' Each label text is wrapped in single quotes so the formula becomes a string literal;
            ' for example, a lookup result of Total becomes the formula 'Total'.
            ReportSource.DataDefinition.FormulaFields("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
            ReportSource.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            ReportSource.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
            ReportSource.DataDefinition.FormulaFields("lblDepartmentTotal").Text = "'" & ChangeReports("lblDepartmentTotal") & "'"
            ReportSource.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
            ReportSource.DataDefinition.FormulaFields("lblOrderTotal").Text = "'" & ChangeReports("lblOrderTotal") & "'"
            ReportSource.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
            ReportSource.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
        Else
            ReportArabic.SetDataSource(Dt)
            ReportSource = ReportArabic
        End If

        'Set parameter First_Paramete_Name_To_Be_Displayed
        ReportSource.SetParameterValue("OrderNumber", OrderNo)
        ' The PrinterName report parameter gets a single space; the physical printer is chosen
        ' separately through PrintOptions below.
        ReportSource.SetParameterValue("PrinterName", " ")

        'Set parameter Second Paramete Display the OrderTypeName 
        'Check The OrderType 
        'If It is Delivery

        If PrintOrderWithTDSLanguage = 1 Then
            ' Order_Type_No from the first row picks the label; a value matching none of the four
            ' checked types falls through to the paid-table label.
            If Dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                ReportSource.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamDelivery"))
            ElseIf Dt.Rows(0)("Order_Type_No") = OrderType.Table Then
                ReportSource.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTable"))
            ElseIf Dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                ReportSource.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamTakeAway"))
            ElseIf Dt.Rows(0)("Order_Type_No") = OrderType.Order Then
                ReportSource.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamOrder"))
            Else 'OrderType.PaidTable
                ReportSource.SetParameterValue("ShortNameOfTheNumbering", ChangeReports("ParamPaidTable"))
            End If

        Else

            ' The Arabic layout takes a fixed Arabic label in its OrderType parameter instead of a
            ' ChangeReports lookup.
            If Dt.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                ReportSource.SetParameterValue("OrderType", " توصيل ")

            ElseIf Dt.Rows(0)("Order_Type_No") = OrderType.Table Then
                ReportSource.SetParameterValue("OrderType", " طاولة ")

            ElseIf Dt.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                ReportSource.SetParameterValue("OrderType", " سفري ")

            ElseIf Dt.Rows(0)("Order_Type_No") = OrderType.Order Then
                ReportSource.SetParameterValue("OrderType", " تواصي ")
            Else 'OrderType.PaidTable
                ReportSource.SetParameterValue("OrderType", "طاولة مدفوعة")

            End If
        End If

        ' Setting PrinterName directly throws when the exact name is not accepted, which triggers
        ' the WMI search for a partial match.
        Try
            ReportSource.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName

        Catch ex As Exception
            Try
                ' Backslashes and quotes are escaped for the WQL string literal; for example,
                ' \\srv\Kitchen becomes \\\\srv\\Kitchen inside the LIKE pattern.
                Dim printerNameFilter As String = PrintOrderWithTDSPrinterName.Replace("\", "\\").Replace("'", "\'")
                Dim objMSearcher As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & printerNameFilter & "%'")
                Dim InstalledPrinters As ManagementObjectCollection = objMSearcher.Get()
                ' When several installed printers match, each one is assigned in turn, so the last
                ' match wins; any WMI failure is ignored and printing continues with the current
                ' printer.
                For Each item2 As ManagementObject In InstalledPrinters
                    ReportSource.PrintOptions.PrinterName = item2("name")
                Next
            Catch ex2 As Exception
            End Try

        End Try

        ' One copy, collated, every page.
        Try
            ReportSource.PrintToPrinter(1, True, 0, 0)
        Finally
            ' The reports are closed even when printing throws, and the exception still reaches
            ' the caller, so the GC.Collect and Dt.Dispose calls below run only after a successful
            ' print.
            CloseReportDocuments(ReportSource, Report, ReportArabic)
        End Try
        GC.Collect()
        Dt.Dispose()
    End Sub
    ''' <summary>
    ''' When the first row has a non-null QR_Code, one PNG is built from it and stored in a new
    ''' QRCode byte-array column on every row. With no code or a failed image, the table is left
    ''' without that column.
    ''' </summary>
    Private Shared Sub ColumnQRProcessing(ByRef dtTable As DataTable, InvoiceNo As Integer)
        Dim dtQRCode As Byte() = Nothing
        Try
            ' Only the first row's QR_Code is read; the same image is then copied to all rows.
            If dtTable.Rows.Count > 0 AndAlso Not IsDBNull(dtTable.Rows(0)("QR_Code")) Then
                dtQRCode = GenerateQRCodeImage(dtTable.Rows(0)("QR_Code"))
                If Not IsNothing(dtQRCode) Then
                    dtTable.Columns.Add("QRCode", GetType(Byte()))
                    For Each dr As DataRow In dtTable.Rows
                        dr("QRCode") = dtQRCode
                    Next
                End If
            End If
        Catch ex As Exception
            'Log Error
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The input string is encoded as QR text as it is, not decoded, at error-correction level Q
    ''' with 20 pixels per module. It returns the PNG bytes, or Nothing if generation fails.
    ''' </summary>
    Private Shared Function GenerateQRCodeImage(base64 As String) As Byte()
        Try
            Dim payload = base64
            Dim qrGenerator = New QRCoder.QRCodeGenerator()
            Dim qrCodeData = qrGenerator.CreateQrCode(payload, QRCoder.QRCodeGenerator.ECCLevel.Q)

            Using qrCode = New QRCoder.QRCode(qrCodeData)
                Using qrImage = qrCode.GetGraphic(20)
                    Using ms As New IO.MemoryStream()
                        qrImage.Save(ms, Imaging.ImageFormat.Png)
                        Return ms.ToArray()

                    End Using
                End Using
            End Using
        Catch ex As Exception
            'Log Error
            Debug.Print(ex.Message)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Decodes the base64 text, loads it as an image and re-saves it as PNG bytes. Invalid base64
    ''' or unreadable image data returns Nothing.
    ''' </summary>
    Private Shared Function ConvertBase64ToJpeg(base64String As String) As Byte()
        Try
            ' Convert base64-encoded string to byte array
            Dim imageBytes As Byte() = Convert.FromBase64String(base64String)

            ' Convert the byte array to an Image object
            Using imageStream As New System.IO.MemoryStream(imageBytes)
                Using img As Image = Drawing.Image.FromStream(imageStream)
                    Using ms As New IO.MemoryStream
                        img.Save(ms, Imaging.ImageFormat.Png)
                        Return ms.ToArray
                    End Using
                End Using
            End Using

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes the customer id stored on the most recent invoice number.
    ''' </summary>
    Private Shared Function retireveCustomerIdFromTableInvoice() As Integer
        Dim InvoiceNumber As Integer = Invoice.GetLastInvoiceNo()
        Dim result = Invoice.GetCustomerIdOfInvoice(InvoiceNumber)
        Return result
    End Function

    Private Shared Function getCutomerName(custId As Integer) As String
        Dim dt As New DataTable
        Dim customerName As String = ""
        ' Customer id 1 skips the lookup and yields an empty name; any other id reads Cust_Name
        ' from the first returned row, which assumes the customer exists.
        If Not custId = 1 Then
            dt = Customer.Get_CustomerInformationsByID(custId, r_CompID, r_BranchID)
            customerName = dt.Rows(0)("Cust_Name")
        Else
            customerName = ""
        End If

        Return customerName
    End Function

    ''' <summary>
    ''' This function is used when store in hols table
    ''' </summary>
    Public Shared Function Get_OrderNo() As Integer
        ' The current order number is counted from StartTime for the active company and branch.
        Return POSDataAccess.PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
    End Function

    ''' <summary>
    ''' The OrderType string decides the data source. A takeaway loads invoice rows by order number
    ''' and point, and any other type loads hold-table slave rows by hold number.
    ''' </summary>
    Public Shared Sub PrintKitchenReportFromScreenOrder(OrderNo As Integer, OrderType As String, PointName As String, PointId As Integer, NoteOrder As String)
        Dim dt As New DataTable
        Dim report As ReportDocument
        Dim KitchenReport As New InternalCrystalReports
        Dim KitchenReportArabic As New InternalCrystalReportsArabic
        Dim KitchenReportTakeawayWithCustomerName As New InternalCrystalReportsWithCustomerName

        'In Screen we don't know either the hold table or a takeaway
        'Retrieve information from holdtable or hold_table_slave
        '----------------------------------------------
        If OrderType = clsShared.enOrdersType.Takeway.ToString Then

            ' PointId is passed where the invoice routine takes the POS number, and
            ' PrintKitchenLanguage fills the same slot used for IsReturned in the invoice routine.
            POSDataAccess.PrintCrystalReportDataAcces.Get_LastInvoiceInformation(OrderNo, dt, PointId, "", "", -1, PrintKitchenLanguage, r_CompID, r_BranchID)


            KitchenReport.SetDataSource(dt)
            report = KitchenReport
            report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
            report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
            report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"

            report.SetParameterValue("OrderNumber", OrderNo)
            report.SetParameterValue("OrderType", OrderType)
            report.SetParameterValue("CustomerName", "")
            report.SetParameterValue("PointName", PointName)

        Else
            ' Non-takeaway orders use the layout with a customer-name field, and NoteOrder is
            ' passed into its CustomerName parameter.
            dt = POSDataAccess.Hold_Table_DataAcces.Get_SlaveTableByHOldNo(OrderNo)
            KitchenReportTakeawayWithCustomerName.SetDataSource(dt)
            report = KitchenReportTakeawayWithCustomerName

            report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
            report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
            report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"

            report.SetParameterValue("HoldNumber", OrderNo)
            report.SetParameterValue("ShortNameOfTheNumbering", "")
            report.SetParameterValue("CustomerName", NoteOrder)
            report.SetParameterValue("PointName", PointName)


        End If

        ' If the kitchen printer name is rejected, the error is only printed to debug output and
        ' the report keeps its own printer setting.
        Try
            'Screen
            report.PrintOptions.PrinterName = PrintKitchenPrinterName
        Catch ex As Exception
            'Log Error
            Debug.Print(ex.Message)
        End Try

        ' Print failures are logged with WriteError instead of rethrown, so cleanup below always
        ' runs.
        Try
            report.PrintToPrinter(1, True, 0, 0)
        Catch ex As Exception
            WriteError(ex.Message, LineNo, "PrintKitchenReportFromScreenOrders", OrderNo)
        End Try

        ' All four report objects are closed, including ones not bound to data on this path.
        CloseReportDocuments(report, KitchenReport, KitchenReportArabic, KitchenReportTakeawayWithCustomerName)
        GC.Collect()
        dt.Dispose()
    End Sub

End Class
