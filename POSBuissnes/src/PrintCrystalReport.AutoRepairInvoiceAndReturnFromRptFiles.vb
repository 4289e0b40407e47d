' Prints auto-repair invoices, return invoices and per-printer kitchen slips with Crystal Reports.
' Every routine follows the same sequence: fetch a DataTable through the data-access layer, pick
' an .rpt template, load it, bind the table, set report parameters and the printer name, print,
' then close and dispose the report and the table. The template, labels, printers and copy counts
' come from shared settings such as language codes, printer names, copy counts, delivery values
' and the company and branch identifiers. Parameters that read fields from the first data row are
' only set when the table has rows.
Imports System.Data.SqlClient
Imports POSDataAccess
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Data
Imports System.Management
Imports System.Net.Sockets
Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' Prints one auto-repair invoice from one of eight templates. The choice depends on three
    ''' things: whether the first row's Comp_UnderTax is true (otherwise an "NU" template is used),
    ''' whether PrintInvoiceLanguage is 1 (otherwise an Arabic template is used), and whether the
    ''' output is a receipt or A4. For example, Comp_UnderTax true, language 2 and PrintToA4 true
    ''' load DetailsOfInvoiceArabicA4.rpt.
    ''' </summary>
    Public Shared Sub PrintDetailsOfInvoiceByInvoiceIDAutoRepair1111(ByVal InvoiceID As Integer, ByVal PrintToA4 As Boolean, ByVal SellTimeAndDate As String, ByVal point_No As Integer, ByVal CompanyIncludeTax As Boolean, ByVal CarInformation As String)
        Dim dirInfo As System.IO.DirectoryInfo
        dirInfo = New System.IO.DirectoryInfo(System.IO.Path.Combine(System.Environment.CurrentDirectory, ".."))

        Dim CountOrderNumber As Integer = 0
        If SellTimeAndDate = "" Then
            CountOrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
        Else
            CountOrderNumber = PrintCrystalReportDataAcces.Get_OrderNumberOnAspecificDate(SellTimeAndDate, r_CompID, r_BranchID)
        End If
        Dim programSetting() As String
        programSetting = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
        If CountOrderNumber > (CInt(programSetting(199))) And CInt(programSetting(199)) <> 0 Then
        End If


        Dim dtInvoiceInformation As New DataTable
        ' The returned table serves both as the report's data source and as the source of the
        ' row-0 fields read below.
        dtInvoiceInformation = SalesReportMaker.GetAllInformationAboutTax(CompanyIncludeTax, InvoiceID, "-1", "-1", ":", ":", point_No)

        Dim rptDocument As New ReportDocument
        ' AndAlso stops Rows(0) from being read on an empty table; an empty result falls through
        ' to the NU templates.
        If dtInvoiceInformation.Rows.Count > 0 AndAlso dtInvoiceInformation.Rows(0)("Comp_UnderTax") = True Then
            If PrintInvoiceLanguage = 1 Then
                If PrintToA4 = False Then
                    ' Template paths are relative, so they resolve against the process's current
                    ' working directory.
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoice.rpt")
                Else
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceA4.rpt")
                End If
            Else
                If PrintToA4 = False Then
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceArabic.rpt")
                Else
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceArabicA4.rpt")
                End If
            End If
        Else

            If PrintInvoiceLanguage = 1 Then
                If PrintToA4 = False Then
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceNU.rpt")
                Else
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceNUA4.rpt")
                End If
            Else
                If PrintToA4 = False Then
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceArabicNU.rpt")
                Else
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceArabicNUA4.rpt")

                End If

            End If


        End If

        ' Fills the TotalText formula from the first row's Paid_Value passed through JDWORDS. Any
        ' exception is caught, whether from an empty table, a template without that formula or a
        ' failed conversion, and the invoice still goes on to print.
        Try
            rptDocument.DataDefinition.FormulaFields.Item("TotalText").Text = "'" & JDWORDS(dtInvoiceInformation.Rows(0)("Paid_Value")) & ""


        Catch ex As Exception

        End Try
        ' If VerifyDatabase throws, the data source is still bound in the catch branch, only
        ' without verification.
        Try
            rptDocument.VerifyDatabase()
            rptDocument.SetDataSource(dtInvoiceInformation)
        Catch ex As Exception

            rptDocument.SetDataSource(dtInvoiceInformation)
        End Try


        ' With no rows, no parameters are set and nothing is printed, but the document is still
        ' closed and disposed below.
        If dtInvoiceInformation.Rows.Count > 0 Then
            ' DBNull is tested first with OrElse, so the comparison with "" never sees a DBNull
            ' value. A null or empty tax number yields a single space.
            If dtInvoiceInformation.Rows(0)("Tax_Number").Equals(DBNull.Value) = True OrElse dtInvoiceInformation.Rows(0)("Tax_Number") = "" Then
                rptDocument.SetParameterValue("TaxNumber", " ")
            Else

                ' Language 1 puts an English label before the number; any other language puts the
                ' Arabic label after it.
                If PrintInvoiceLanguage = 1 Then
                    rptDocument.SetParameterValue("TaxNumber", "Tax Number :" & dtInvoiceInformation.Rows(0)("Tax_Number"))
                Else
                    rptDocument.SetParameterValue("TaxNumber", dtInvoiceInformation.Rows(0)("Tax_Number") & " : الرقم الضريبي")
                End If

            End If
            ' The shared DeliveryValueInGeneral is passed only for delivery orders; every other
            ' order type passes 0.
            If dtInvoiceInformation.Rows(0)("Order_Type_No") = OrderType.Delivery Then


                rptDocument.SetParameterValue("DeliveryValue", DeliveryValueInGeneral)


            Else
                rptDocument.SetParameterValue("DeliveryValue", 0)
            End If


            ' TaxValueInGeneral receives DeliveryTaxPer whatever the order type.
            rptDocument.SetParameterValue("TaxValueInGeneral", DeliveryTaxPer)
            rptDocument.SetParameterValue("CarInformation", CarInformation)



            ' The report's OrderNumber parameter is the invoice ID itself.
            rptDocument.SetParameterValue("OrderNumber", InvoiceID)

            ' Receipts go to PrintInvoicePrinterName and A4 pages to A4PrinterName. If assigning
            ' the name throws, a message box is shown and printing continues on whatever printer
            ' the document already had.
            If PrintToA4 = False Then
                Try
                    rptDocument.PrintOptions.PrinterName = PrintInvoicePrinterName

                Catch ex As Exception
                    MsgBox("الطابعة 100ة", MsgBoxStyle.Critical, "طباعة الفاتورة")

                End Try
            Else
                Try
                    rptDocument.PrintOptions.PrinterName = A4PrinterName
                Catch ex As Exception
                    MsgBox("الطابعة غير معرفة", MsgBoxStyle.Critical, "طباعة الفاتورة")
                End Try
            End If

            ' The number of copies depends on the first row's order type. TakeAway loops
            ' NoOfInvoiceCopys times, so a value of 2 runs i = 0 and 1 and prints two copies.
            ' Delivery loops PrintTowCopys times, and any other type prints once. A count of 0 or
            ' less prints nothing for that type.
            Select Case dtInvoiceInformation.Rows(0)("Order_Type_No")
                Case OrderType.TakeAway
                    For i As Integer = 0 To NoOfInvoiceCopys - 1
                        ' PrintToPrinter(1, True, 0, 0) sends one collated copy of every page.
                        rptDocument.PrintToPrinter(1, True, 0, 0)

                    Next
                Case OrderType.Delivery
                    For i As Integer = 0 To PrintTowCopys - 1
                        rptDocument.PrintToPrinter(1, True, 0, 0)

                    Next

                Case Else
                    rptDocument.PrintToPrinter(1, True, 0, 0)

            End Select
        End If

        ' Releases the report engine document before forcing a garbage collection and disposing
        ' the data table.
        rptDocument.Close()
        rptDocument.Dispose()
        GC.Collect()
        dtInvoiceInformation.Dispose()


    End Sub
    ''' <summary>
    ''' Prints a return invoice. First the latest serial master number for the invoice is looked up,
    ''' then the return rows for that number are fetched. The template is English when
    ''' PrintOrderWithTDSLanguage is 1 and Arabic otherwise. One copy is sent to the TDS order
    ''' printer.
    ''' </summary>
    Public Shared Sub PrintTheReturnInvoice1111(ByVal InvoiceID As Object)
        Dim frmInvoice As New Invoice
        Dim ordernumber As Integer = 0
        Dim dt As New DataTable
        Dim Last_Srl_Master_No As Integer = 0
        dt = PrintCrystalReportDataAcces.GetReturnInvoice(PrintCrystalReportDataAcces.SelectLastSrl_MasterNo(InvoiceID, r_CompID, r_BranchID))
        Dim rptDocument As New ReportDocument

        If PrintOrderWithTDSLanguage = 1 Then
            rptDocument.Load("Rpt\ReturnInvoiceCrystal.rpt")
        Else
            rptDocument.Load("Rpt\ReturnInvoiceCrystalArabic.rpt")

        End If
        Try
            rptDocument.VerifyDatabase()
            rptDocument.SetDataSource(dt)
        Catch ex As Exception
            rptDocument.SetDataSource(dt)
        End Try

        ' If the configured printer name cannot be assigned, the code falls back to a WMI search
        ' for installed printers whose names contain it.
        Try

            rptDocument.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
        Catch ex As Exception
            Try
                Dim objPrintInfoCol As ManagementObjectSearcher
                Dim pCol As ManagementObjectCollection
                Dim tmpPrint As ManagementObject
                ' Backslashes and single quotes are escaped so the configured name stays inside
                ' the WQL LIKE string literal. Each match overwrites PrinterName, so when both
                ' "Kitchen" and "Kitchen2" match, the last one enumerated is used. Any failure in
                ' this lookup is ignored.
                objPrintInfoCol = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintOrderWithTDSPrinterName.Replace("\", "\\").Replace("'", "\'") & "%'")
                pCol = objPrintInfoCol.Get
                For Each tmpPrint In pCol
                    rptDocument.PrintOptions.PrinterName = tmpPrint("name")
                Next
            Catch exp As Exception

            End Try
        End Try
        ' Printing happens here without checking whether the return table has rows.
        rptDocument.PrintToPrinter(1, True, 0, 0)


        rptDocument.Close()
        rptDocument.Dispose()
        GC.Collect()
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Splits the latest order across printers. For each row from
    ''' dtGetAllPrintersInstalledOnComputer, it fetches the order items grouped under that row's
    ''' PrinterNameTex and prints a kitchen slip only when items exist. Each printer gets its own
    ''' ReportDocument, created and disposed inside the loop.
    ''' </summary>
    Private Shared Sub DivisionTheOrder1111(ByVal PrintKitchenLanguage As Integer, ByVal nR_ID As Integer)
        Dim dtAllPrinter As DataTable = dtGetAllPrintersInstalledOnComputer()
        Dim dtReport As New DataTable
        For i As Integer = 0 To dtAllPrinter.Rows.Count - 1
            dtReport = New DataTable
            dtReport = PrintCrystalReportDataAcces.Get_ItemOfLastOrderByGroupNumber(dtAllPrinter.Rows(i)("PrinterNameTex"), r_CompID, r_BranchID)

            If dtReport.Rows.Count > 0 Then
                Dim OrderNumber As Integer = 0
                Dim programSetting() As String
                Dim CountOrderNumber As Integer = 0


                ' This count, taken since StartTime, is what the slip shows as its order number
                ' when nR_ID is -1.
                CountOrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)

                programSetting = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)
                If CountOrderNumber > (CInt(programSetting(199))) And CInt(programSetting(199)) <> 0 Then
                End If
                Dim rptDocument As New ReportDocument
                ' When nR_ID is -1, the template is chosen by language. Any other value selects
                ' the customer-name template regardless of language.
                If nR_ID = -1 Then
                    If PrintKitchenLanguage = 1 Then
                        rptDocument.Load("Rpt\InternalReport.rpt")
                    Else
                        rptDocument.Load("Rpt\InternalCrystalReportsArabic.rpt")
                    End If
                Else
                    rptDocument.Load("Rpt\InternalCrystalReportsWithCustomerName.rpt")
                End If
                Try
                    rptDocument.VerifyDatabase()
                    rptDocument.SetDataSource(dtReport)
                Catch ex As Exception
                    rptDocument.SetDataSource(dtReport)
                End Try
                ' Slips for nR_ID -1 carry the order count. Otherwise they carry the hold name for
                ' _R_TableNumber, the numbering short name and the customer name.
                If nR_ID = -1 Then

                    rptDocument.SetParameterValue("OrderNumber", CountOrderNumber)
                Else


                    rptDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(CInt(_R_TableNumber)))
                    rptDocument.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                    rptDocument.SetParameterValue("CustomerName", _R_CustomerName)
                End If


                ' The order-type label comes from row 0's Order_Type_No. Any value other than
                ' Delivery, Table, TakeAway or Order gets the "Paid Table" label, or its Arabic
                ' equivalent.
                If PrintKitchenLanguage = 1 Then


                    If dtReport.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                        rptDocument.SetParameterValue("OrderType", " Delivery ")


                    ElseIf dtReport.Rows(0)("Order_Type_No") = OrderType.Table Then
                        rptDocument.SetParameterValue("OrderType", "  Table  ")


                    ElseIf dtReport.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                        rptDocument.SetParameterValue("OrderType", " TakeAway ")

                    ElseIf dtReport.Rows(0)("Order_Type_No") = OrderType.Order Then
                        rptDocument.SetParameterValue("OrderType", " Order ")


                    Else
                        rptDocument.SetParameterValue("OrderType", "Paid Table")


                    End If
                Else


                    If dtReport.Rows(0)("Order_Type_No") = OrderType.Delivery Then
                        rptDocument.SetParameterValue("OrderType", " توصيل ")


                    ElseIf dtReport.Rows(0)("Order_Type_No") = OrderType.Table Then
                        rptDocument.SetParameterValue("OrderType", " طاولة ")


                    ElseIf dtReport.Rows(0)("Order_Type_No") = OrderType.TakeAway Then
                        rptDocument.SetParameterValue("OrderType", " سفري ")


                    ElseIf dtReport.Rows(0)("Order_Type_No") = OrderType.Order Then
                        rptDocument.SetParameterValue("OrderType", " تواصي ")

                    Else
                        rptDocument.SetParameterValue("OrderType", "طاولة مدفوعة")


                    End If
                End If
                ' The printer is taken from the same row used to group the items, so each slip
                ' reaches the printer its items belong to. If the assignment fails, the error is
                ' ignored and the slip still prints.
                Try
                    rptDocument.PrintOptions.PrinterName = dtAllPrinter.Rows(i)("PrinterNameTex")

                Catch ex As Exception

                End Try
                rptDocument.PrintToPrinter(1, True, 0, 0)
                rptDocument.Close()
                rptDocument.Dispose()
                GC.Collect()
                dtReport.Dispose()

            End If

        Next

        ' The printer list is released only after every printer has been processed.
        dtAllPrinter.Dispose()

    End Sub

    ''' <summary>
    ''' Prints an auto-repair invoice for the without-TDS path. It uses the same tax and language
    ''' branching, driven by PrintInvoiceLanguageWithOutTDS. Instead of paper size, the PrintInvoice
    ''' flag decides: 1 uses the standard templates and other values use the WhitoutTDS ones. For
    ''' example, Comp_UnderTax false, language 1 and PrintInvoice 0 load
    ''' DetailsOfInvoiceWhitoutTDSNU.rpt. No TotalText formula is set here.
    ''' </summary>
    Public Shared Sub PrintDetailsOfInvoiceByInvoiceIDWhitoutTDSAutoRepair1111(ByVal InvoiceID As Integer, ByVal point_No As Integer, ByVal CompanyIncludeTax As Boolean, ByVal CarInformation As String)


        Dim dtInvoiceInformation As New DataTable
        dtInvoiceInformation = SalesReportMaker.GetAllInformationAboutTax(CompanyIncludeTax, InvoiceID, "-1", "-1", ":", ":", point_No)

        Dim rptDocument As New ReportDocument
        If dtInvoiceInformation.Rows.Count > 0 AndAlso dtInvoiceInformation.Rows(0)("Comp_UnderTax") = True Then
            If PrintInvoiceLanguageWithOutTDS = 1 Then
                If PrintInvoice = 1 Then
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoice.rpt")
                Else
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceWhitoutTDS.rpt")
                End If
            Else
                If PrintInvoice = 1 Then
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceArabic.rpt")
                Else
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceWhitoutTDSArabic.rpt")
                End If
            End If
        Else

            If PrintInvoiceLanguageWithOutTDS = 1 Then
                If PrintInvoice = 1 Then
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceNU.rpt")
                Else
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceWhitoutTDSNU.rpt")
                End If
            Else
                If PrintInvoice = 1 Then
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceArabicNU.rpt")
                Else
                    rptDocument.Load("Rpt\AutoRepair\DetailsOfInvoiceWhitoutTDSArabicNU.rpt")
                End If
            End If


        End If

        ' If VerifyDatabase throws, the catch branch binds the table without verification.
        Try
            rptDocument.VerifyDatabase()
            rptDocument.SetDataSource(dtInvoiceInformation)
        Catch ex As Exception

            rptDocument.SetDataSource(dtInvoiceInformation)
        End Try


        ' Every parameter here reads the first row, so an invoice with no rows sets nothing and
        ' prints nothing.
        If dtInvoiceInformation.Rows.Count > 0 Then
            If dtInvoiceInformation.Rows(0)("Tax_Number").Equals(DBNull.Value) = True OrElse dtInvoiceInformation.Rows(0)("Tax_Number") = "" Then
                rptDocument.SetParameterValue("TaxNumber", " ")
            Else
                If PrintInvoiceLanguageWithOutTDS = 1 Then
                    rptDocument.SetParameterValue("TaxNumber", "Tax Number :" & dtInvoiceInformation.Rows(0)("Tax_Number"))
                Else
                    rptDocument.SetParameterValue("TaxNumber", dtInvoiceInformation.Rows(0)("Tax_Number") & " : الرقم الضريبي")
                End If

            End If
            If dtInvoiceInformation.Rows(0)("Order_Type_No") = OrderType.Delivery Then


                rptDocument.SetParameterValue("DeliveryValue", DeliveryValueInGeneral)


            Else
                rptDocument.SetParameterValue("DeliveryValue", 0)
            End If


            ' TaxValueInGeneral again receives DeliveryTaxPer regardless of order type.
            rptDocument.SetParameterValue("TaxValueInGeneral", DeliveryTaxPer)
            rptDocument.SetParameterValue("OrderNumber", InvoiceID)
            rptDocument.SetParameterValue("CarInformation", CarInformation)

            ' If assigning PrintInvoicePrinterNameWithOutTDS throws, the error is ignored without
            ' any message, and the document's current printer is used.
            Try
                rptDocument.PrintOptions.PrinterName = PrintInvoicePrinterNameWithOutTDS
            Catch ex As Exception

            End Try
            ' Exactly one copy is printed, whatever the order type.
            rptDocument.PrintToPrinter(1, True, 0, 0)
        End If
        ' Cleanup runs whether or not anything was printed.
        rptDocument.Close()
        rptDocument.Dispose()
        GC.Collect()
        dtInvoiceInformation.Dispose()
    End Sub
End Class
