' Builds a sales-by-payment-type Crystal report for a date, time, cashier, point and branch
' filter, and optionally prints it. One shared DataTable is filled from several data-access
' queries: single-payment totals, one row per nonzero payment type from multi-payment sales,
' multi-payment totals and return-integration rows. That table feeds one of four report templates,
' chosen by report language and close-cash mode. Labels, subreports and parameters are then set on
' the chosen template, the printer is resolved, and the document is returned whether or not it was
' printed.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports POSDataAccess
Imports System.Drawing.Printing

Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' Parameters without a type are Object, so comparisons such as CasherID &lt;&gt; -1 and
    ''' DeliveryValue &gt; 0 rely on late-bound conversion. Passing -1 for CasherID or PointNumber
    ''' means every cashier or every point. CloseCash switches to the close-cash templates and skips
    ''' the discount, service and tax subreports. PrintReport sends the report to the printer before
    ''' it is returned.
    ''' </summary>
    Public Shared Function FillTheCrystal_TotalSalesByPaymentsTypeDetail(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, TotalReturnsValue, DeliveryValue,
                                                             ExpensesValue, CalDelValWithSalesReport, CalDelCostWithSalesReport, CompanyIncludeTax, GiftValue, Cashier_Name, BeginValue,
                                                             PointPayValue, GiftCard, Receipts, Receipts2, BranchNo, Optional ByVal DeliveryCost = 0, Optional ByVal TotalVisitors = "0",
                                                                                        Optional ByVal AvgConPerson = "0", Optional ByVal TotalVisaValue = 0, Optional ByVal TotalMasterValue = 0, Optional SumCashMulti = 0,
                                                                                        Optional TotalAmericanReturnValue = 0, Optional CloseCash = False, Optional DriverID = -1,
                                                                                        Optional CustomerID = -1, Optional PaymentTypeID = -1,
                                                             Optional PrintReport = False)

        ' The base rows are the per-payment-type totals; the later steps append rows with the same
        ' column layout to this table.
        Dim dt As New DataTable
        dt = SalesReportMakerDataAcces.Get_VlaueOfSaleByPaymentsType(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, BranchNo,
             True, DriverID)

        ' The invoice bounds come from CountOfInvoice in the first and last rows, so they depend
        ' on the order the query returns. If the table is empty, both stay 0, and 0 is then passed
        ' on to the multi-payment query, the invoice parameters and the tip lookup.
        Dim FirstInvoice, LastInvoice As Integer
        If dt.Rows.Count <> 0 Then
            FirstInvoice = dt.Rows(0)("CountOfInvoice")
            LastInvoice = dt.Rows(dt.Rows.Count - 1)("CountOfInvoice")
        End If

        Dim dtAll As New DataTable
        Try
            ' Each multi-payment row is split into one row per payment type. Each new row is added
            ' by position, so dt's columns must follow this order: value, the type's E and A
            ' columns, CountTaxFree, CountOfInvoice, then the company fields. For example, a row
            ' with Cash_Value 50, Visa_Value 30 and every other type 0 adds exactly two rows. Any
            ' exception in this block is caught and ignored, so dt keeps whatever rows were added
            ' before it and the report is still built.
            dtAll = SalesReportMakerDataAcces.Get_dtAllAnformationAboutMulti(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, BranchNo,
                 FirstInvoice, LastInvoice, CustomerID, PaymentTypeID)
            If dtAll.Rows.Count <> 0 Then
                For i As Integer = 0 To dtAll.Rows.Count - 1
                    ' A zero amount for a type adds no row, so unused payment types of a sale do
                    ' not appear as empty lines.
                    If dtAll.Rows(i)("Cash_Value") <> 0 Then
                        dt.Rows.Add(dtAll.Rows(i)("Cash_Value"), dtAll.Rows(i)("ECash"), dtAll.Rows(i)("ACash"), dtAll.Rows(i)("CountTaxFree"), dtAll.Rows(i)("CountOfInvoice"),
                                    dtAll.Rows(i)("Comp_AName"), dtAll.Rows(i)("Comp_EName"), dtAll.Rows(i)("Comp_Phone"), dtAll.Rows(i)("Comp_Address"),
                                    dtAll.Rows(i)("Comp_ShortName"), dtAll.Rows(i)("Tax_Number"), dtAll.Rows(i)("Comp_Logo"), dtAll.Rows(i)("Report_Header"))
                    End If
                    If dtAll.Rows(i)("Visa_Value") <> 0 Then
                        dt.Rows.Add(dtAll.Rows(i)("Visa_Value"), dtAll.Rows(i)("EVisa"), dtAll.Rows(i)("AVisa"), dtAll.Rows(i)("CountTaxFree"), dtAll.Rows(i)("CountOfInvoice"),
                                    dtAll.Rows(i)("Comp_AName"), dtAll.Rows(i)("Comp_EName"), dtAll.Rows(i)("Comp_Phone"), dtAll.Rows(i)("Comp_Address"),
                                    dtAll.Rows(i)("Comp_ShortName"), dtAll.Rows(i)("Tax_Number"), dtAll.Rows(i)("Comp_Logo"), dtAll.Rows(i)("Report_Header"))
                    End If
                    If dtAll.Rows(i)("Master_Value") <> 0 Then
                        dt.Rows.Add(dtAll.Rows(i)("Master_Value"), dtAll.Rows(i)("EMaster"), dtAll.Rows(i)("AMaster"), dtAll.Rows(i)("CountTaxFree"), dtAll.Rows(i)("CountOfInvoice"),
                                    dtAll.Rows(i)("Comp_AName"), dtAll.Rows(i)("Comp_EName"), dtAll.Rows(i)("Comp_Phone"), dtAll.Rows(i)("Comp_Address"),
                                    dtAll.Rows(i)("Comp_ShortName"), dtAll.Rows(i)("Tax_Number"), dtAll.Rows(i)("Comp_Logo"), dtAll.Rows(i)("Report_Header"))
                    End If
                    If dtAll.Rows(i)("Cheque_Value") <> 0 Then
                        dt.Rows.Add(dtAll.Rows(i)("Cheque_Value"), dtAll.Rows(i)("ECheque"), dtAll.Rows(i)("ACheque"), dtAll.Rows(i)("CountTaxFree"), dtAll.Rows(i)("CountOfInvoice"),
                                    dtAll.Rows(i)("Comp_AName"), dtAll.Rows(i)("Comp_EName"), dtAll.Rows(i)("Comp_Phone"), dtAll.Rows(i)("Comp_Address"),
                                    dtAll.Rows(i)("Comp_ShortName"), dtAll.Rows(i)("Tax_Number"), dtAll.Rows(i)("Comp_Logo"), dtAll.Rows(i)("Report_Header"))
                    End If
                    If dtAll.Rows(i)("Credit_Value") <> 0 Then
                        dt.Rows.Add(dtAll.Rows(i)("Credit_Value"), dtAll.Rows(i)("ECredit"), dtAll.Rows(i)("ACredit"), dtAll.Rows(i)("CountTaxFree"), dtAll.Rows(i)("CountOfInvoice"),
                                    dtAll.Rows(i)("Comp_AName"), dtAll.Rows(i)("Comp_EName"), dtAll.Rows(i)("Comp_Phone"), dtAll.Rows(i)("Comp_Address"),
                                    dtAll.Rows(i)("Comp_ShortName"), dtAll.Rows(i)("Tax_Number"), dtAll.Rows(i)("Comp_Logo"), dtAll.Rows(i)("Report_Header"))
                    End If
                    If dtAll.Rows(i)("Gift_Voucher_Value") <> 0 Then
                        dt.Rows.Add(dtAll.Rows(i)("Gift_Voucher_Value"), dtAll.Rows(i)("EGift"), dtAll.Rows(i)("AGift"), dtAll.Rows(i)("CountTaxFree"), dtAll.Rows(i)("CountOfInvoice"),
                                    dtAll.Rows(i)("Comp_AName"), dtAll.Rows(i)("Comp_EName"), dtAll.Rows(i)("Comp_Phone"), dtAll.Rows(i)("Comp_Address"),
                                    dtAll.Rows(i)("Comp_ShortName"), dtAll.Rows(i)("Tax_Number"), dtAll.Rows(i)("Comp_Logo"), dtAll.Rows(i)("Report_Header"))
                    End If
                    If dtAll.Rows(i)("AmericanExpress_value") <> 0 Then
                        dt.Rows.Add(dtAll.Rows(i)("AmericanExpress_value"), dtAll.Rows(i)("EAmericanExpress"), dtAll.Rows(i)("AAmericanExpress"), dtAll.Rows(i)("CountTaxFree"), dtAll.Rows(i)("CountOfInvoice"),
                                    dtAll.Rows(i)("Comp_AName"), dtAll.Rows(i)("Comp_EName"), dtAll.Rows(i)("Comp_Phone"), dtAll.Rows(i)("Comp_Address"),
                                    dtAll.Rows(i)("Comp_ShortName"), dtAll.Rows(i)("Tax_Number"), dtAll.Rows(i)("Comp_Logo"), dtAll.Rows(i)("Report_Header"))
                    End If
                    If dtAll.Rows(i)("DiscoverdCard") <> 0 Then
                        dt.Rows.Add(dtAll.Rows(i)("DiscoverdCard"), dtAll.Rows(i)("EDiscoverdCard"), dtAll.Rows(i)("ADiscoverdCard"), dtAll.Rows(i)("CountTaxFree"), dtAll.Rows(i)("CountOfInvoice"),
                                    dtAll.Rows(i)("Comp_AName"), dtAll.Rows(i)("Comp_EName"), dtAll.Rows(i)("Comp_Phone"), dtAll.Rows(i)("Comp_Address"),
                                    dtAll.Rows(i)("Comp_ShortName"), dtAll.Rows(i)("Tax_Number"), dtAll.Rows(i)("Comp_Logo"), dtAll.Rows(i)("Report_Header"))
                    End If
                    If dtAll.Rows(i)("FoodStamp") <> 0 Then
                        dt.Rows.Add(dtAll.Rows(i)("FoodStamp"), dtAll.Rows(i)("EFoodStamp"), dtAll.Rows(i)("AFoodStamp"), dtAll.Rows(i)("CountTaxFree"), dtAll.Rows(i)("CountOfInvoice"),
                                    dtAll.Rows(i)("Comp_AName"), dtAll.Rows(i)("Comp_EName"), dtAll.Rows(i)("Comp_Phone"), dtAll.Rows(i)("Comp_Address"),
                                    dtAll.Rows(i)("Comp_ShortName"), dtAll.Rows(i)("Tax_Number"), dtAll.Rows(i)("Comp_Logo"), dtAll.Rows(i)("Report_Header"))
                    End If
                Next
            End If
        Catch ex As Exception

        End Try

        ' DataTable.Merge appends these rows, or matches them on a primary key if dt has one. By
        ' default it also adds any columns dt lacks. This call is outside a Try, so a failing
        ' query ends the method.
        Dim dtMulti As DataTable = SalesReportMakerDataAcces.Get_VlaueOfSaleByPaymentsTypeMulti(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, BranchNo,
             True, DriverID)
        If dtMulti.Rows.Count <> 0 Then
            dt.Merge(dtMulti)
        End If
        ' Return-integration rows are merged the same way, but a failure here is swallowed and the
        ' report goes on without them.
        Try
            Dim dtIntegration As New DataTable
            dtIntegration = SalesReportMakerDataAcces.Get_ReturnIntegration(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, BranchNo,
             True, DriverID)
            If dtIntegration.Rows.Count <> 0 Then
                dt.Merge(dtIntegration)
            End If

        Catch ex As Exception

        End Try


        ' All four typed templates are created up front. Only the one selected below receives the
        ' data and becomes objectReportDocument.
        Dim objectReportDocument As New ReportDocument
        Dim TotalSalesByPaymentsType As New TotalSalesByPaymentsType
        Dim TotalSalesByPaymentsTypeArabic As New TotalSalesByPaymentsTypeArabic

        Dim TotalSalesByPaymentsTypeCloseCash As New TotalSalesByPaymentsTypeCloseCash
        Dim TotalSalesByPaymentsTypeArabicCloseCash As New TotalSalesByPaymentsTypeArabicCloseCash

        If LanguageOfReportInSalesReportPage = 1 Then
            If CloseCash Then
                CType(TotalSalesByPaymentsTypeCloseCash, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetDataSource(dt)
                objectReportDocument = TotalSalesByPaymentsTypeCloseCash

                ' Formula text is wrapped in single quotes so Crystal reads the looked-up label as
                ' a string literal rather than as a formula expression.
                objectReportDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"


            Else
                CType(TotalSalesByPaymentsType, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetDataSource(dt)
                objectReportDocument = TotalSalesByPaymentsType

                objectReportDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

            End If

            ' These label formulas are set on whichever template was just chosen, so every formula
            ' name used here must exist in both the standard and the close-cash template.
            objectReportDocument.DataDefinition.FormulaFields("lblBeginValue").Text = "'" & ChangeReports("lblBeginValue") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblTotalPayments").Text = "'" & ChangeReports("lblTotalPayments") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblTotalReturnValue").Text = "'" & ChangeReports("lblTotalReturnValue") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblExpensesValue").Text = "'" & ChangeReports("lblExpensesValue") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblReceiptsCashValue").Text = "'" & ChangeReports("lblReceiptsCashValue") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblReceiptsnotCashValue").Text = "'" & ChangeReports("lblReceiptsnotCashValue") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblGiftcard").Text = "'" & ChangeReports("lblGiftcard") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblGiftValue").Text = "'" & ChangeReports("lblGiftValue") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblHashDeliveryOrder").Text = "'" & ChangeReports("lblHashDeliveryOrder") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblHashTaxFree").Text = "'" & ChangeReports("lblHashTaxFree") & "'"


            objectReportDocument.DataDefinition.FormulaFields("lblePointValue").Text = "'" & ChangeReports("lblePointValue") & "'"

            objectReportDocument.DataDefinition.FormulaFields("lblCashinDrawwer").Text = "'" & ChangeReports("lblCashinDrawwer") & "'"

            objectReportDocument.DataDefinition.FormulaFields("lblFrom").Text = "'" & ChangeReports("lblFrom") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblTo").Text = "'" & ChangeReports("lblTo") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblPaymentType").Text = "'" & ChangeReports("lblPaymentTypeReport") & "'"

            objectReportDocument.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblInvoice").Text = "'" & ChangeReports("lblInvoice") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblPointHash").Text = "'" & ChangeReports("lblPointHash") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"


            objectReportDocument.DataDefinition.FormulaFields("lblTotalvisitors").Text = "'" & ChangeReports("lblTotalvisitors") & "'"

            objectReportDocument.DataDefinition.FormulaFields("lblAvgVisitors").Text = "'" & ChangeReports("lblAvgVisitors") & "'"

            objectReportDocument.DataDefinition.FormulaFields("lblTotalReturnVisa").Text = "'" & ChangeReports("lblTotalReturnVisa") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblTotalReturnMaster").Text = "'" & ChangeReports("lblTotalReturnMaster") & "'"
            objectReportDocument.DataDefinition.FormulaFields("lblTotalReturnAmerican").Text = "'" & ChangeReports("lblTotalReturnAmerican") & "'"

            objectReportDocument.DataDefinition.FormulaFields("lblTotalDelevery").Text = "'" & ChangeReports("lblTotalDelevery") & "'"

            objectReportDocument.DataDefinition.FormulaFields("lblTipAmount").Text = "'" & ChangeReports("lblTipAmount") & "'"

            ' In close-cash mode the invoice-range labels are blanked, which matches the empty
            ' FirstInv and LastInv parameters set further down for language 1.
            If CloseCash Then
                objectReportDocument.DataDefinition.FormulaFields("lblFirstInv").Text = ""
                objectReportDocument.DataDefinition.FormulaFields("lblLastInv").Text = ""

                objectReportDocument = TotalSalesByPaymentsTypeCloseCash
                objectReportDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

            Else
                objectReportDocument.DataDefinition.FormulaFields("lblFirstInv").Text = "'" & ChangeReports("lblFirstInv") & "'"
                objectReportDocument.DataDefinition.FormulaFields("lblLastInv").Text = "'" & ChangeReports("lblLastInv") & "'"
                objectReportDocument = TotalSalesByPaymentsType
                objectReportDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

            End If

        Else
            If CloseCash Then
                CType(TotalSalesByPaymentsTypeArabicCloseCash, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetDataSource(dt)
                objectReportDocument = TotalSalesByPaymentsTypeArabicCloseCash

                objectReportDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"


            Else
                CType(TotalSalesByPaymentsTypeArabic, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetDataSource(dt)
                objectReportDocument = TotalSalesByPaymentsTypeArabic
                objectReportDocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

            End If
        End If

        ' Discount, service and tax subreports are filled only outside close-cash mode. They are
        ' addressed by index, so the template's subreports must be in the order discount, service,
        ' tax.
        If Not CloseCash Then
            Dim TotalDiscount As DataTable
            ' A time whose trimmed text is ":" counts as unset. An unset start becomes 00:00. An
            ' unset end becomes 23:59 when StartDate is before now, otherwise the current HH:mm.
            ' For example, StartTime ":" and EndTime "18:30" give a range from StartDate 00:00 to
            ' EndDate 18:30.
            Dim FromTimeText As String = If(StartTime.ToString.Trim <> ":", StartTime.ToString, "00:00")
            Dim ToTimeText As String = If(EndTime.ToString.Trim <> ":", EndTime.ToString, If(StartDate < Date.Now, "23:59", Date.Now.ToString("HH:mm")))
            ' The date and time text are joined and parsed with CDate under the current culture,
            ' so StartDate.ToString must produce a form CDate can read. These three queries filter
            ' by BranchNo alone, not by cashier or point.
            TotalDiscount = SalesReportMakerDataAcces.DiscountTotalSales(CDate(StartDate.ToString & " " & FromTimeText), CDate(EndDate.ToString & " " & ToTimeText), BranchNo)
            objectReportDocument.Subreports(0).SetDataSource(TotalDiscount)

            Dim TotalService As DataTable
            TotalService = SalesReportMakerDataAcces.ServiceTotalSales(CDate(StartDate.ToString & " " & FromTimeText), CDate(EndDate.ToString & " " & ToTimeText), BranchNo)
            objectReportDocument.Subreports(1).SetDataSource(TotalService)

            Dim dttax As DataTable
            dttax = SalesReportMakerDataAcces.printtaxreportNewFullTime(CDate(StartDate.ToString & " " & FromTimeText), CDate(EndDate.ToString & " " & ToTimeText), BranchNo)
            objectReportDocument.Subreports(2).SetDataSource(dttax)

        End If

        ' Parameter names must match the template's parameter fields exactly, including
        ' TotalReturnVias below. An unknown name makes SetParameterValue throw, and nothing here
        ' catches that.
        objectReportDocument.SetParameterValue("FromDate", StartDate)
        objectReportDocument.SetParameterValue("ToDate", EndDate)


        objectReportDocument.SetParameterValue("TotalVisitors", TotalVisitors)
        objectReportDocument.SetParameterValue("AvgVisitors", AvgConPerson)

        objectReportDocument.SetParameterValue("TotalReturnVias", TotalVisaValue)
        objectReportDocument.SetParameterValue("TotalReturnMaster", TotalMasterValue)
        objectReportDocument.SetParameterValue("TotalReturnAmericanExpress", TotalAmericanReturnValue)

        ' The four counters start at 0 and are sent to the report with whatever values they hold
        ' after the returns lookup. That lookup receives only the date and time range.
        Dim NoOfCash, NoOfVisa, NoOfMaster, NoAmerEx As Double

        SalesReportMakerDataAcces.dtAllReturnsByPayType(StartDate, EndDate, StartTime, EndTime, NoOfCash, NoOfVisa, NoOfMaster, NoAmerEx)
        objectReportDocument.SetParameterValue("Nocash", NoOfCash)
        objectReportDocument.SetParameterValue("NoVisa", NoOfVisa)
        objectReportDocument.SetParameterValue("NoMaster", NoOfMaster)
        objectReportDocument.SetParameterValue("NoAmerEx", NoAmerEx)

        ' Only the language 1 close-cash template gets empty invoice bounds. The Arabic close-cash
        ' template still receives the numbers, which are "0" when no base rows were found.
        If CloseCash And LanguageOfReportInSalesReportPage = 1 Then
            objectReportDocument.SetParameterValue("FirstInv", "")
            objectReportDocument.SetParameterValue("LastInv", "")
        Else
            objectReportDocument.SetParameterValue("FirstInv", FirstInvoice.ToString)
            objectReportDocument.SetParameterValue("LastInv", LastInvoice.ToString)
        End If

        ' The cashier caption is the looked-up label followed by two spaces and the name. When
        ' CasherID is -1, the all-users label is used instead.
        If CasherID <> -1 Then
            objectReportDocument.SetParameterValue("Cashier", ChangeReports("lblCashier") & "  " & Cashier_Name)
        Else
            objectReportDocument.SetParameterValue("Cashier", ChangeReports("lblCashierAllUser"))
        End If
        ' These are the displayed From and To times, using the same ":" test as the query range.
        ' The end-time fallback here is Date.Now.TimeOfDay, a TimeSpan, while the query range uses
        ' an HH:mm string. A "00:00 " start keeps its trailing space.
        If ((StartTime.ToString.Trim) <> ":") Then
            objectReportDocument.SetParameterValue("FromTime", StartTime)
        Else
            objectReportDocument.SetParameterValue("FromTime", "00:00 ")
        End If
        If EndTime.ToString.Trim <> ":" Then
            objectReportDocument.SetParameterValue("ToTime", EndTime)
        Else
            If StartDate < Date.Now Then
                objectReportDocument.SetParameterValue("ToTime", "23:59")
            Else
                objectReportDocument.SetParameterValue("ToTime", Date.Now.TimeOfDay)
            End If
        End If

        ' PointNumber -1 shows an "all points" caption. Under language 1 it comes from
        ' ChangeReports; otherwise it is a fixed Arabic literal.
        If PointNumber <> -1 Then
            objectReportDocument.SetParameterValue("PointNumber", PointNumber)
        Else
            If LanguageOfReportInSalesReportPage = 1 Then
                objectReportDocument.SetParameterValue("PointNumber", ChangeReports("lblPointNumber"))
            Else
                objectReportDocument.SetParameterValue("PointNumber", "جميع نقاط البيع")
            End If
        End If

        'Cash in Drawer
        Dim GetCashInDrawer As Double = SalesReportMakerDataAcces.GetCashInDrawer(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, r_CompID, r_BranchID)
        ' Cash in drawer is the queried drawer cash plus the delivery value, minus the delivery
        ' cost, plus cash from multi-payment sales. For example, 1000 + 50 − 20 + 30 = 1060. This
        ' query and the delivery count use r_CompID and r_BranchID rather than BranchNo.
        objectReportDocument.SetParameterValue("CashInDrawer", (GetCashInDrawer + DeliveryValue) - DeliveryCost + SumCashMulti)

        ' Row 0 is read without a count check, so the delivery query must return at least one row
        ' or this line throws out of the method.
        Dim CountDelevery As DataTable = SalesReportMakerDataAcces.CountOfDeliveryOrder(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, r_CompID, r_BranchID)
        objectReportDocument.SetParameterValue("CountOfDileveryOrder", CountDelevery.Rows(0)("CountOfDelivary"))
        objectReportDocument.SetParameterValue("TotalDelevery", CountDelevery.Rows(0)("SumDelivery"))
        objectReportDocument.SetParameterValue("TotalReturnsValue", TotalReturnsValue)
        ' Without tax-inclusive pricing, enabling the delivery-cost option shows
        ' SharedModule.TheCostOfDelivery and passes DeliveryValue unchanged, even if it is zero or
        ' negative. Otherwise the cost is 0, and the delivery value appears only when its option
        ' is on and the value is positive.
        If CompanyIncludeTax = False Then
            If CalDelCostWithSalesReport = True Then
                objectReportDocument.SetParameterValue("TheCostOfDelivery", SharedModule.TheCostOfDelivery)
                objectReportDocument.SetParameterValue("DeleveryValue", DeliveryValue)
            Else
                objectReportDocument.SetParameterValue("TheCostOfDelivery", 0)
                If CalDelValWithSalesReport = True Then
                    If DeliveryValue > 0 Then
                        objectReportDocument.SetParameterValue("DeleveryValue", DeliveryValue)
                    Else
                        objectReportDocument.SetParameterValue("DeleveryValue", 0)
                    End If
                Else

                    objectReportDocument.SetParameterValue("DeleveryValue", 0)
                End If
            End If
        Else

            ' With tax-inclusive pricing, SalePriceType 1 shows the delivery cost as is. Any other
            ' type adds DeliveryCostTaxPer percent: a cost of 20 at 15 becomes 20 × 1.15 = 23.
            If CalDelCostWithSalesReport = True Then
                If SalePriceType = 1 Then
                    objectReportDocument.SetParameterValue("TheCostOfDelivery", TheCostOfDelivery)
                Else
                    objectReportDocument.SetParameterValue("TheCostOfDelivery", TheCostOfDelivery * (1 + DeliveryCostTaxPer / 100))
                End If
            Else
                objectReportDocument.SetParameterValue("TheCostOfDelivery", 0)
            End If

            ' The delivery value follows the same rule in both pricing modes. It is shown only
            ' when its option is on and the value is above 0, and is 0 otherwise.
            If CalDelValWithSalesReport = True Then
                If DeliveryValue > 0 Then
                    objectReportDocument.SetParameterValue("DeleveryValue", DeliveryValue)
                Else
                    objectReportDocument.SetParameterValue("DeleveryValue", 0)
                End If
            Else
                objectReportDocument.SetParameterValue("DeleveryValue", 0)


            End If
        End If


        ' These totals are passed through exactly as the caller computed them; no arithmetic is
        ' done on them here.
        objectReportDocument.SetParameterValue("ExpensesValue", ExpensesValue)
        objectReportDocument.SetParameterValue("GiftValue", GiftValue)
        objectReportDocument.SetParameterValue("GiftCard", GiftCard)
        objectReportDocument.SetParameterValue("Receipts", Receipts)

        objectReportDocument.SetParameterValue("Receipts2", Receipts2)

        objectReportDocument.SetParameterValue("BeginValue", BeginValue)
        objectReportDocument.SetParameterValue("PointPayValue", PointPayValue)

        Dim TipAmount As Double = 0

        ' Tips are looked up by the invoice bounds found at the top. When no base rows were found,
        ' both bounds are 0.
        TipAmount = MassIntegration.GetTipAmountMasterIntegration(FirstInvoice, LastInvoice)

        objectReportDocument.SetParameterValue("TipAmount", TipAmount)


        Try
            ' Setting the configured printer name directly is tried first. If Crystal rejects it,
            ' WMI is searched for printers whose name contains the configured text.
            objectReportDocument.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try
                ' Backslashes and single quotes are escaped so the configured name stays inside
                ' the WQL LIKE pattern. Each match is assigned in turn, so the last printer
                ' returned wins. If nothing matches or the search fails, the printer setting is
                ' left unchanged.
                Dim searcher As New Management.ManagementObjectSearcher(
        "Select * from Win32_Printer where name like '%" & SharedModule.PrinterNameOfReportInSalesReportPage.Replace("\", "\\").Replace("'", "\'") & "%'")
                Dim printers As Management.ManagementObjectCollection = searcher.Get()
                For Each printer As Management.ManagementObject In printers
                    objectReportDocument.PrintOptions.PrinterName = printer("name")
                Next

            Catch ex2 As Exception

            End Try
        End Try
        Try
            ' PrintToPrinter(1, True, 1, 1) prints one collated copy of page 1 only. Print errors
            ' are swallowed, so the caller still gets the document.
            If CBool(PrintReport) = True Then
                objectReportDocument.PrintToPrinter(1, True, 1, 1)

            End If
        Catch ex As Exception

        End Try
        ' The filled document is returned in every case, so the caller can show it in a viewer
        ' whether or not it was printed.
        Return objectReportDocument

    End Function

End Class
