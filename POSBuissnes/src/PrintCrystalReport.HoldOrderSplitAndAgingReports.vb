' Splits a held order into new, added and removed items, and builds two Crystal Reports: aging
' credit, and sales and returns totals by payment type. GetTable compares each held line's current
' Quantity with its stored QtyInHold, and checks whether the hold was printed before through
' NumberOfPrint. It fills three tables by reference and saves new quantities as it goes. The
' report functions fetch a DataTable through data-access calls, bind it to a generated report
' class and set its parameters. They then pick a printer by its configured name, falling back to a
' WMI name search; the payment-type report also prints itself.
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports POSDataAccess.InvoicesMasterDataAccess
Imports POSDataAccess.SalesReportMakerDataAcces
Imports POSDataAccess.ChangeQuantityDataAcces
Imports POSDataAccess.SharedModule
Partial Public Class PrintCrystalReport


    Dim dsAllTable As New DataSet
    ''' <summary>
    ''' Instance fields are set each time a PrintCrystalReport is constructed; none of the Shared
    ''' members below can read them.
    ''' </summary>
    Dim arrSetting() As String = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)

    ''' <summary>
    ''' All three output tables are replaced with new instances, so any table the caller passed in
    ''' is discarded; HoldNumber is only read, to address stored quantity updates.
    ''' </summary>
    Public Shared Sub GetTable(ByRef dtNewOrderHold As DataTable, ByRef dtDeleteOrderFromHold As DataTable,
                        ByRef dtAddNewItemToHold As DataTable, ByRef Dthold As DataTable, ByRef HoldNumber As Integer,
                        ByRef bIsNewHold As Boolean)
        ' The fourth column, SubCategorieID, is filled from the row's G_ID value, not a
        ' sub-category field.
        dtDeleteOrderFromHold = New DataTable
        dtDeleteOrderFromHold.Columns.Add("Product_Desc", GetType(String))
        dtDeleteOrderFromHold.Columns.Add("P_Qty", GetType(Double))
        dtDeleteOrderFromHold.Columns.Add("IndexRow", GetType(Integer))
        dtDeleteOrderFromHold.Columns.Add("SubCategorieID", GetType(Double))
        ' The hold is treated as new until any row shows it has been printed.
        bIsNewHold = True


        dtNewOrderHold = New DataTable
        dtAddNewItemToHold = New DataTable
        dtNewOrderHold.Columns.Add("Product_Desc", GetType(String))
        dtNewOrderHold.Columns.Add("P_Qty", GetType(Double))
        dtNewOrderHold.Columns.Add("IndexRow", GetType(Integer))
        dtNewOrderHold.Columns.Add("SalePrice", GetType(Double))

        ' One non-null NumberOfPrint on any row marks the whole hold as printed before, which
        ' switches to the difference logic below.
        For dd = 0 To Dthold.Rows.Count - 1
            If Dthold.Rows(dd).Item("NumberOfPrint").Equals(DBNull.Value) = False Then
                bIsNewHold = False
                Exit For
            End If
        Next

        ' For a new hold every row goes out with its full Quantity, and dtAddNewItemToHold is left
        ' with no columns at all.
        If bIsNewHold = True Then
            For dd = 0 To Dthold.Rows.Count - 1
                dtNewOrderHold.Rows.Add(Dthold.Rows(dd).Item("ItemName"), Dthold.Rows(dd).Item("Quantity"),
                                        Dthold.Rows(dd).Item("IndexRow"), Dthold.Rows(dd).Item("SalePrice"))
            Next

        Else
            ' Columns for the added-items table are defined only on this branch.
            dtAddNewItemToHold.Columns.Add("Product_Desc", GetType(String))
            dtAddNewItemToHold.Columns.Add("P_Qty", GetType(Double))
            dtAddNewItemToHold.Columns.Add("IndexRow", GetType(Integer))
            dtAddNewItemToHold.Columns.Add("SalePrice", GetType(Double))

            For indexHold = 0 To Dthold.Rows.Count - 1
                ' A null QtyInHold means the line was not in the stored hold, so it falls through
                ' to the added-items case with its full quantity.
                If Dthold.Rows(indexHold).Item("QtyInHold").Equals(DBNull.Value) = False Then
                    ' Comparisons run late-bound on Object values. Example: QtyInHold 5 and
                    ' Quantity 3 give a delete row for 2, and the stored quantity becomes 3. Equal
                    ' quantities add no row and write nothing.
                    If Dthold.Rows(indexHold).Item("Quantity") < Dthold.Rows(indexHold).Item("QtyInHold") Then
                        'حالة حذف كمية من صنف موجود في الهولد " الصف مكرر"

                        dtDeleteOrderFromHold.Rows.Add(Dthold.Rows(indexHold).Item("ItemName"),
                                              (Dthold.Rows(indexHold).Item("QtyInHold") - Dthold.Rows(indexHold).Item("Quantity")),
                                              Dthold.Rows(indexHold).Item("IndexRow"), Dthold.Rows(indexHold).Item("G_ID"))

                        ' Saving the current Quantity by barcode and hold number makes it the
                        ' baseline for the next comparison, so the same reduction is not reported
                        ' twice.
                        ChangeTheQuantitySlaveTableByHoldNumber(Dthold.Rows(indexHold).Item("Barcode"),
                                                  Dthold.Rows(indexHold).Item("Quantity"), HoldNumber)

                    ElseIf Dthold.Rows(indexHold).Item("Quantity") > Dthold.Rows(indexHold).Item("QtyInHold") Then
                        'حالة يوجد الصنف في الهولد بكميه اقل من اللازم
                        dtAddNewItemToHold.Rows.Add(Dthold.Rows(indexHold).Item("ItemName"),
                                              (Dthold.Rows(indexHold).Item("Quantity") - Dthold.Rows(indexHold).Item("QtyInHold")),
                                              Dthold.Rows(indexHold).Item("IndexRow"), Dthold.Rows(indexHold).Item("SalePrice"))

                        ' Example: QtyInHold 4 and Quantity 7 give an added row for 3, then the
                        ' stored quantity is raised to 7.
                        ChangeTheQuantitySlaveTableByHoldNumber(Dthold.Rows(indexHold).Item("Barcode"),
                                              Dthold.Rows(indexHold).Item("Quantity"), HoldNumber)

                    End If
                Else
                    ' Lines missing from the stored hold are reported with their whole Quantity
                    ' and no stored update happens here.
                    dtAddNewItemToHold.Rows.Add(Dthold.Rows(indexHold).Item("ItemName"), Dthold.Rows(indexHold).Item("Quantity"),
                                              Dthold.Rows(indexHold).Item("IndexRow"), Dthold.Rows(indexHold).Item("SalePrice"))

                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Forwards StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime and InvNo to the data
    ''' layer; every other parameter is ignored.
    ''' </summary>
    Public Shared Function GetInvoicesHaveDelivary(ByVal StartDate As Object, ByVal EndDate As Object,
                                         ByVal CasherID As Object,
                                         ByVal PointNumber As Object, ByVal StartTime As Object,
                                         ByVal EndTime As Object, ByVal TotalReturnsValue As Object, ByVal DeliveryValue As Object, ByVal ExpensesValue As Object,
                                         ByVal CalDelValWithSalesReport As Object, ByVal CalDelCostWithSalesReport As Object, ByVal Cashier_Name As Object, ByVal InvNo As Object) As DataTable

        Dim Dt As DataTable
        Dt = POSDataAccess.SalesReportMakerDataAcces.GetInvoicesHaveDelivary(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, InvNo)

        Return Dt

    End Function

    ''' <summary>
    ''' Returns the bound report with its date parameters and printer set, without printing it.
    ''' </summary>
    Public Shared Function FillTheCrystal_AgingCredit(ByVal StartDate As Object, ByVal EndDate As Object) As Object

        Dim Dt As New DataTable
        Dt = ReceiptVoucher.AgingCredit(StartDate, EndDate)
        Dim crReportDocument As New ReportDocument

        Dim ObjNewReport1 As New AgingCreditCustumer

        ' Data must be bound before the parameters are set; the report layout expects FromDate and
        ' ToDate.
        ObjNewReport1.SetDataSource(Dt)


        crReportDocument = ObjNewReport1


        crReportDocument.SetParameterValue("FromDate", StartDate)
        crReportDocument.SetParameterValue("ToDate", EndDate)

        ' Assigning an exact printer name can throw when the name doesn't match an installed
        ' printer, which triggers the WMI search below.
        Try
            crReportDocument.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                ' Backslashes and single quotes are escaped for the WQL string literal, and the %
                ' wildcards match any printer whose name contains the configured text.
                Dim objOuery = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")

                Dim objPrinter As Management.ManagementObject
                Dim objPrinterCollection As Management.ManagementObjectCollection = objOuery.Get()

                ' When several printers match, the last one wins; when none match, the printer
                ' setting stays unchanged. Errors in the search are swallowed and the report is
                ' still returned.
                For Each objPrinter In objPrinterCollection
                    crReportDocument.PrintOptions.PrinterName = CStr(objPrinter("name"))
                Next

            Catch ex1 As Exception


            End Try
        End Try


        Try

        Catch ex As Exception

        End Try


        Return crReportDocument


    End Function

    ''' <summary>
    ''' Builds, prints and returns the totals-by-payment-type report; most of the value parameters
    ''' only feed report parameters or are not read here.
    ''' </summary>
    Public Shared Function FillTheCrystal_TotalSalesAndReturnsByPaymentsType(ByVal StartDate As Object, ByVal EndDate As Object, ByVal CasherID As Object,
ByVal PointNumber As Object, ByVal StartTime As Object,
ByVal EndTime As Object, ByVal TotalReturnsValue As Object, ByVal DeliveryValue As Object, ByVal ExpensesValue As Object,
ByVal CalDelValWithSalesReport As Object, ByVal CalDelCostWithSalesReport As Object, ByVal CompanyIncludeTax As Object,
 ByVal GiftValue As Object, ByVal Cashier_Name As Object, ByVal BeginValue As Object, ByVal PointPayValue As Object, ByVal GiftCard As Object, ByVal Receipts As Object,
 ByVal Receipts2 As Object, ByVal BranchNo As Object, Optional ByVal DeliveryCost As Object = 0, Optional ByVal TotalVisitors As Object = "0", Optional ByVal AvgConPerson As Object = "0") As Object

        Dim Dt As New DataTable
        ' Unlike the other values, BranchNo is passed to the query that fills the report rows.
        Dt = Get_VlaueOfSaleByPaymentsTypeAndRetuns(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, BranchNo)

        Dim crReportDocument As New ReportDocument

        ' Both layouts are created and LanguageOfReportInSalesReportPage decides which one is
        ' used.
        Dim ObjNewReportUpgrade As New TotalSalesByPaymentsType
        Dim ObjNewReportUpgrade2 As New TotalSalesByPaymentsType2

        ' In layout 1, each label formula is replaced by text from ChangeReports wrapped in single
        ' quotes, so Crystal evaluates it as a string literal.
        If LanguageOfReportInSalesReportPage = 1 Then
            ObjNewReportUpgrade.SetDataSource(Dt)
            crReportDocument = ObjNewReportUpgrade

            crReportDocument.DataDefinition.FormulaFields("lblBeginValue").Text = "'" & ChangeReports("lblBeginValue") & "'"

            crReportDocument.DataDefinition.FormulaFields("lblTotalPayments").Text = "'" & ChangeReports("lblTotalPayments") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblTotalReturnValue").Text = "'" & ChangeReports("lblTotalReturnValue") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblExpensesValue").Text = "'" & ChangeReports("lblExpensesValue") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblReceiptsCashValue").Text = "'" & ChangeReports("lblReceiptsCashValue") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblReceiptsnotCashValue").Text = "'" & ChangeReports("lblReceiptsnotCashValue") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblGiftcard").Text = "'" & ChangeReports("lblGiftcard") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblGiftValue").Text = "'" & ChangeReports("lblGiftValue") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblHashDeliveryOrder").Text = "'" & ChangeReports("lblHashDeliveryOrder") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblHashTaxFree").Text = "'" & ChangeReports("lblHashTaxFree") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblePointValue").Text = "'" & ChangeReports("lblePointValue") & "'"

            crReportDocument.DataDefinition.FormulaFields("lblCashinDrawwer").Text = "'" & ChangeReports("lblCashinDrawwer") & "'"

            crReportDocument.DataDefinition.FormulaFields("lblFrom").Text = "'" & ChangeReports("lblFrom") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblTo").Text = "'" & ChangeReports("lblTo") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblInvoice").Text = "'" & ChangeReports("lblInvoice") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblPointHash").Text = "'" & ChangeReports("lblPointHash") & "'"

            crReportDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblTotalvisitors").Text = "'" & ChangeReports("lblTotalvisitors") & "'"
            crReportDocument.DataDefinition.FormulaFields("lblAvgVisitors").Text = "'" & ChangeReports("lblAvgVisitors") & "'"
        Else
            ' The second layout keeps the labels built into the report, with no formula overrides.
            ObjNewReportUpgrade2.SetDataSource(Dt)
            crReportDocument = ObjNewReportUpgrade2
        End If

        crReportDocument.SetParameterValue("FromDate", StartDate)
        crReportDocument.SetParameterValue("ToDate", EndDate)

        ' A CasherID of -1 stands for all cashiers, shown with the all-users label instead of a
        ' cashier name.
        If CasherID <> -1 Then
            crReportDocument.SetParameterValue("Cashier", ChangeReports("lblCashier") & "  " & Cashier_Name)
        Else
            crReportDocument.SetParameterValue("Cashier", ChangeReports("lblCashierAllUser"))
        End If

        ' A time that is just ":" after trimming counts as no start time, and the report shows
        ' 00:00.
        If StartTime.ToString.Trim <> ":" Then
            crReportDocument.SetParameterValue("FromTime", StartTime)
        Else
            crReportDocument.SetParameterValue("FromTime", "00:00 ")
        End If

        If EndTime.ToString.Trim <> ":" Then
            crReportDocument.SetParameterValue("ToTime", EndTime)

        Else
            ' With no end time, the report shows 23:59 if StartDate is earlier than the current
            ' moment, otherwise the current time of day. The check uses StartDate, not EndDate.
            If StartDate < DateTime.Now Then
                crReportDocument.SetParameterValue("ToTime", "23:59")

            Else
                crReportDocument.SetParameterValue("ToTime", DateTime.Now.TimeOfDay)
            End If

        End If

        ' A PointNumber of -1 means all points of sale. The label comes from ChangeReports for
        ' layout 1 and is fixed Arabic text otherwise.
        If PointNumber <> -1 Then
            crReportDocument.SetParameterValue("PointNumber", PointNumber)
        Else
            If LanguageOfReportInSalesReportPage = 1 Then
                crReportDocument.SetParameterValue("PointNumber", ChangeReports("lblPointNumber"))
            Else
                crReportDocument.SetParameterValue("PointNumber", "جميع نقاط البيع")
            End If

        End If

        Dim CashInDrawer As Double
        ' The drawer amount uses the same filters as the report plus the company and branch IDs.
        CashInDrawer = GetCashInDrawer(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, r_CompID, r_BranchID)

        ' Example: a drawer amount of 1000 with DeliveryValue 150 and DeliveryCost 30 shows 1120;
        ' DeliveryCost defaults to 0.
        crReportDocument.SetParameterValue("CashInDrawer", (CashInDrawer + DeliveryValue) - DeliveryCost)

        Dim dt_countOfDeliveryOrder = CountOfDeliveryOrder(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, r_CompID, r_BranchID)

        ' Same printer resolution as the aging report: an exact name first, then the first-to-last
        ' WMI name matches, with failures ignored.
        Try
            crReportDocument.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                Dim objOuery = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")

                Dim objPrinter As Management.ManagementObject
                Dim objPrinterCollection As Management.ManagementObjectCollection = objOuery.Get()

                For Each objPrinter In objPrinterCollection
                    crReportDocument.PrintOptions.PrinterName = CStr(objPrinter("name"))
                Next

            Catch ex1 As Exception


            End Try
        End Try

        Try
            ' Prints one collated copy of pages 1 through 1 only. A print failure is swallowed and
            ' the document is returned either way.
            crReportDocument.PrintToPrinter(1, True, 1, 1)

        Catch ex As Exception

        End Try

        Return crReportDocument

    End Function

End Class
