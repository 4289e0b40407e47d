' Prints Crystal Reports for a return invoice and for kitchen order slips. PrintTheReturnInvoice
' loads the rows for an invoice's latest return serial. It picks an English or Arabic layout,
' fills the English label formulas from ChangeReports and prints one copy on the configured
' printer. DivisionTheOrder walks the installed printers and fetches the last order's items
' grouped for each one. It prints a slip only where items exist, filling order-number or hold
' parameters and an order type label. Both methods read shared values such as r_CompID, r_BranchID
' and the printer and language settings, and dispose their reports and tables after printing.
Imports POSSharedClasses
Imports POSDataAccess
Imports POSDataAccess.SharedModule
Partial Public Class PrintCrystalReport


    Public Shared Sub PrintTheReturnInvoice(ByVal InvoiceID)
        'Declare From The Invoice Class To Calculate Total And VAT 
        Dim read As New Invoice

        Dim qty As Integer = 0

        Dim dt As New DataTable

        Dim MAxSrlMasterNo As Integer = 0
        ' The inner call finds the latest return serial for this invoice within the current
        ' company and branch, and that serial, not InvoiceID itself, selects the rows bound to the
        ' report.
        dt = PrintCrystalReportDataAcces.GetReturnInvoice(PrintCrystalReportDataAcces.SelectLastSrl_MasterNo(InvoiceID, r_CompID, r_BranchID))


        'check the tbl where was the crystal file 
        Dim rptIn As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim RPTReturnInvoice As New ReturnInvoiceCrystal
        Dim RPTReturnInvoiceArabic As New ReturnInvoiceCrystalArabic
        ' The empty ReportDocument is disposed at once because rptIn is then pointed at one of the
        ' two typed reports.
        rptIn.Dispose()

        ' Only the value 1 selects the English layout; any other value uses the Arabic layout,
        ' which gets no label formulas here.
        If PrintOrderWithTDSLanguage = 1 Then

            RPTReturnInvoice.SetDataSource(dt) 'bind CR to the dt

            rptIn = RPTReturnInvoice

            ' Each formula is set to the translated text wrapped in single quotes so Crystal reads
            ' it as a string literal; a translation containing a single quote would end that
            ' literal early.
            rptIn.DataDefinition.FormulaFields("lblReturnNo").Text = ("'" & ChangeReports("lblReturnNo") & "'")
            rptIn.DataDefinition.FormulaFields("lblReturnDate").Text = ("'" & ChangeReports("lblReturnDate") & "'")
            rptIn.DataDefinition.FormulaFields("lblReturnTime").Text = ("'" & ChangeReports("lblReturnTime") & "'")
            rptIn.DataDefinition.FormulaFields("lblInvoiceNo").Text = ("'" & ChangeReports("lblInvoiceNo") & "'")
            rptIn.DataDefinition.FormulaFields("lblInvoiceDate").Text = ("'" & ChangeReports("lblInvoiceDate") & "'")
            rptIn.DataDefinition.FormulaFields("lblInvoiceTime").Text = ("'" & ChangeReports("lblInvoiceTime") & "'")
            rptIn.DataDefinition.FormulaFields("lblCustomerName").Text = ("'" & ChangeReports("lblCustomerName") & "'")
            rptIn.DataDefinition.FormulaFields("lblCashier").Text = ("'" & ChangeReports("lblCashier") & "'")
            rptIn.DataDefinition.FormulaFields("lblDescr").Text = ("'" & ChangeReports("lblDescr") & "'")
            rptIn.DataDefinition.FormulaFields("lblQty").Text = ("'" & ChangeReports("lblQty") & "'")
            rptIn.DataDefinition.FormulaFields("lblPrice").Text = ("'" & ChangeReports("lblPrice") & "'")
            rptIn.DataDefinition.FormulaFields("lblTotal").Text = ("'" & ChangeReports("lblTotal") & "'")
        Else
            RPTReturnInvoiceArabic.SetDataSource(dt) 'bind CR to the dt
            rptIn = RPTReturnInvoiceArabic

        End If


        'Print
        Try
            ' If the exact configured name cannot be assigned, the catch searches installed
            ' printers through WMI for a name that contains it.
            rptIn.PrintOptions.PrinterName = PrintOrderWithTDSPrinterName
        Catch ex As Exception
            Try
                ' Backslashes and single quotes are escaped so the name can sit inside the quoted
                ' WQL LIKE pattern.
                Dim safePrinterName As String = Replace(Replace(PrintOrderWithTDSPrinterName, "\", "\\"), "'", "\'")
                Dim objPrints As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & safePrinterName & "%'")
                Dim printers As System.Management.ManagementObjectCollection = objPrints.Get()
                ' With several matches each assignment overwrites the last, so the final match
                ' wins; with no match, or an error in the search, the printer setting is left
                ' unchanged.
                For Each printer As System.Management.ManagementObject In printers
                    rptIn.PrintOptions.PrinterName = printer.Item("name")

                Next
            Catch exu As Exception
            End Try

        End Try
        ' One copy, collated, every page.
        rptIn.PrintToPrinter(1, True, 0, 0)
        ' Both typed reports are disposed as well, since only one of them was assigned to rptIn
        ' and the other was still created.
        rptIn.Close()
        rptIn.Dispose()
        RPTReturnInvoice.Dispose()
        RPTReturnInvoiceArabic.Dispose()
        System.GC.Collect()

        dt.Dispose()
    End Sub

    ''' <summary>
    ''' An nR_ID of -1 means a normal order and any other value a hold order; a PrintKitchenLanguage
    ''' of 1 means English.
    ''' </summary>
    Private Shared Sub DivisionTheOrder(ByVal PrintKitchenLanguage As Integer, ByVal nR_ID As Integer)
        'Call Chech For Printers
        Dim installedPrinters As DataTable = dtGetAllPrintersInstalledOnComputer()
        Dim printerItems As New DataTable
        ' With only a Case Else branch, this Select Case always runs its body.
        Select Case True
            Case Else

                For Counter As Integer = 0 To installedPrinters.Rows.Count - 1
                    printerItems = New DataTable
                    ' Items are looked up by the printer's name, so each printer receives only its
                    ' own group of items and printers without rows print nothing.
                    printerItems = PrintCrystalReportDataAcces.Get_ItemOfLastOrderByGroupNumber(installedPrinters.Rows(Counter).Item("PrinterNameTex"), r_CompID, r_BranchID)

                    If printerItems.Rows.Count > 0 Then
                        Dim currentOrderNumber As Integer = 0
                        Dim qty As Integer = 0
                        'Call Funtion to Get My Order Number after Execute the Query
                        currentOrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, r_CompID, r_BranchID)
                        'Check the order number settings
                        Dim settings As String() = programsettings.GetAllSettings(POSDataAccess.SharedModule.PointNumber, r_CompID, r_BranchID)

                        ' This compares the order number with setting 199, but the block is empty,
                        ' so the result changes nothing.
                        If currentOrderNumber > CInt(settings(199)) And CInt(settings(199)) <> 0 Then
                        End If
                        'check the tbl where was the crystal file 
                        Dim rptIn As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                        Dim RPTUpDateInvoice As New InternalCrystalReports
                        Dim RPTUpDateInvoiceWithCustomerName As New InternalCrystalReportsWithCustomerName
                        Dim RPTUpDateInvoiceArabic As New InternalCrystalReportsArabic
                        rptIn.Dispose()

                        ' Hold orders always use the customer-name layout, whatever the kitchen
                        ' language is.
                        If nR_ID = -1 Then  'Normal Order

                            If PrintKitchenLanguage = 1 Then

                                RPTUpDateInvoice.SetDataSource(printerItems) 'bind CR to the dt

                                rptIn = RPTUpDateInvoice

                                rptIn.DataDefinition.FormulaFields("lblRequestTime").Text = ("'" & ChangeReports("lblRequestTime") & "'")
                                rptIn.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = ("'" & ChangeReports("lblallcopyrightsreserved") & "'")
                                rptIn.DataDefinition.FormulaFields("lblDescr").Text = ("'" & ChangeReports("lblDescr") & "'")
                                rptIn.DataDefinition.FormulaFields("lblQty").Text = ("'" & ChangeReports("lblQty") & "'")

                            Else
                                RPTUpDateInvoiceArabic.SetDataSource(printerItems) 'bind CR to the dt
                                rptIn = RPTUpDateInvoiceArabic
                            End If

                        Else    'Hold Order with Name
                            RPTUpDateInvoiceWithCustomerName.SetDataSource(printerItems) 'bind CR to the dt
                            rptIn = RPTUpDateInvoiceWithCustomerName

                            rptIn.DataDefinition.FormulaFields("lblRequestTime").Text = ("'" & ChangeReports("lblRequestTime") & "'")
                            rptIn.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = ("'" & ChangeReports("lblallcopyrightsreserved") & "'")
                            rptIn.DataDefinition.FormulaFields("lblDescr").Text = ("'" & ChangeReports("lblDescr") & "'")
                            rptIn.DataDefinition.FormulaFields("lblQty").Text = ("'" & ChangeReports("lblQty") & "'")

                        End If

                        If nR_ID = -1 Then  'Print Normal Order Invoices 
                            ' Parameter names must match those defined in the chosen layout: the
                            ' normal layouts take OrderNumber, while the hold layout takes
                            ' HoldNumber, ShortNameOfTheNumbering and CustomerName from shared
                            ' fields.
                            rptIn.SetParameterValue("OrderNumber", currentOrderNumber)
                        Else    'Print Hold Order Invoices 
                            rptIn.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                            rptIn.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                            rptIn.SetParameterValue("CustomerName", _R_CustomerName)


                        End If

                        If PrintKitchenLanguage = 1 Then
                            ' Only the first row's Order_Type_No is read, and any value other than
                            ' the four listed types falls through to the paid-table label.
                            If printerItems.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                ' English type names come from ChangeReports, while the Arabic
                                ' ones below are fixed text.
                                rptIn.SetParameterValue("OrderType", ChangeReports("ParamDelivery"))
                            ElseIf printerItems.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                rptIn.SetParameterValue("OrderType", ChangeReports("ParamTable"))
                            ElseIf printerItems.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                rptIn.SetParameterValue("OrderType", ChangeReports("ParamTakeAway"))
                            ElseIf printerItems.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                rptIn.SetParameterValue("OrderType", ChangeReports("ParamOrder"))
                            Else
                                rptIn.SetParameterValue("OrderType", ChangeReports("ParamPaidTable"))
                            End If
                        Else
                            If printerItems.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
                                rptIn.SetParameterValue("OrderType", " توصيل ")
                            ElseIf printerItems.Rows(0).Item("Order_Type_No") = OrderType.Table Then
                                rptIn.SetParameterValue("OrderType", " طاولة ")
                            ElseIf printerItems.Rows(0).Item("Order_Type_No") = OrderType.TakeAway Then
                                rptIn.SetParameterValue("OrderType", " سفري ")
                            ElseIf printerItems.Rows(0).Item("Order_Type_No") = OrderType.Order Then
                                rptIn.SetParameterValue("OrderType", " تواصي ")
                            Else
                                rptIn.SetParameterValue("OrderType", "طاولة مدفوعة")
                            End If
                        End If
                        'Print
                        Try
                            ' A failure to set this printer name is ignored, so the report then
                            ' prints on whatever printer it already holds.
                            rptIn.PrintOptions.PrinterName = installedPrinters.Rows(Counter).Item("PrinterNameTex")
                        Catch ex As Exception

                        End Try
                        ' One copy, collated, every page.
                        rptIn.PrintToPrinter(1, True, 0, 0)
                        rptIn.Close()
                        rptIn.Dispose()
                        RPTUpDateInvoice.Dispose()
                        RPTUpDateInvoiceWithCustomerName.Dispose()
                        RPTUpDateInvoiceArabic.Dispose()
                        System.GC.Collect()
                        ' printerItems is disposed for each printer inside the loop, while
                        ' installedPrinters is disposed only after all printers are done.
                        printerItems.Dispose()

                    End If
                Next


        End Select

        installedPrinters.Dispose()

    End Sub


End Class
