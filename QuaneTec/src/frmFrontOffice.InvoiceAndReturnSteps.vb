' Holds the front-office steps that run around finishing a sale or a return: resetting totals,
' working out net and paid values, copying payment-screen results into the invoice object and form
' fields, checking customer credit and gift cards, and saving returns, wasted or sample items and
' staff meals. The current line items live in dtsAllTable.Tables(0), serial numbers in
' dsInformastionserial2.Tables(0), and invoice header values build up in oInvoice. The return
' paths first save through ReturnsProduct, then move the serial rows marked Tran, then update the
' status label and may print. Several stop paths set bAllowCallingbtn_Total_Click back to True so
' the total button can be pressed again.
Imports System.Data.SqlClient
Imports POSDataAccess
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Net.WebRequestMethods
Imports CrystalDecisions.Shared
Imports POSBuissnes
Imports POSBuissnes.ReportCalculationChairman
Imports WebEye.Controls.WinForms.WebCameraControl
Imports System.Drawing
Imports System.Web
Imports WMPLib
Imports WebEye
Imports System.Net.Mail
Imports QuariLia
Imports ValroNex
Imports System.Security.Cryptography
Imports System.Management
Imports Newtonsoft.Json.Linq

Imports System.Net.Http
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.Common
Imports System.Timers
Imports System.DirectoryServices
Imports System.Web.UI.WebControls
Imports CrystalDecisions.ReportSource

Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes straight to oInvoice.CalcPoints. If no arguments are given, the card is an empty
    ''' string and the invoice number is 0.
    ''' </summary>
    Private Sub CalcPoints(Optional ByVal PointsCard As Object = "", Optional ByVal Invoice_No As Object = 0)
        oInvoice.CalcPoints(PointsCard, Invoice_No)
    End Sub
    Private Sub TransferReturnInvoiceToTax()
        Dim ReturnResult As Boolean = False
        ' The highest return invoice number is read first and then passed as the invoice to
        ' transfer, with the type for returns that have no invoice reference.
        Dim Max_InvoiceReturn As Integer = POSBuissnes.ReturnsProduct.Get_MaxInvoiceNoReturnFromMasterInvoiceReturn
        Try
            ReturnResult = oShared.TransferInvoicesToTax(POSBuissnes.A_SharedClass.enInvoiceTypeTransfer.InvoiceRetrunWithoutInvoiceReference, Max_InvoiceReturn)
        Catch ex As Exception
            ' A failed transfer is only written to debug output; the user sees nothing and the
            ' caller is not told.
            Debug.Print(ex.Message)
        End Try
    End Sub
    Private Sub ResetLabels()
        ' Assigning the integer 0 to Text gives "0", and the total button text below is built from
        ' these reset values.
        lblNoOfItems.Text = 0
        lblSubTotal.Text = 0
        lblTAXTOTAL.Text = 0
        lblCountOfItems.Text = 0
        lblDISCUNTTOTAL.Text = 0
        lblSERVICETOTAL.Text = 0
        lbl_totalETB.Text = 0
        lbl_ETB.Text = 0

        ' With both labels at "0", the English text becomes "TOTAL      0  " followed by
        ' MainCurrency. The English branch replaces the currency with a space before trimming,
        ' while the Arabic branch removes it and puts the currency first.
        If InterfaceLanguage = InterfaceEnglish Then
            btn_Total.Text = "TOTAL      " & CStr(Val(lblSubTotal.Text) - Val(lblDISCUNTTOTAL.Text.Replace(MainCurrency, " ").Trim)) & "  " & MainCurrency
        Else
            btn_Total.Text = MainCurrency & " " & CStr(Val(lblSubTotal.Text) - Val(lblDISCUNTTOTAL.Text.Replace(MainCurrency, "").Trim)) & "    المجموع"
        End If
        ' The label shows the value returned by Invoice.MaxInvoice for the current company and
        ' branch.
        lblInvoiceNumber.Text = Invoice.MaxInvoice(stCompInfo.compId, stCompInfo.branchId)

    End Sub
    Private Sub CalculationNetTotal(ByVal bIsDoneAndSave As Boolean)
        ' netTotal changes only when the flag is True; otherwise it keeps its previous value. For
        ' example, tax 15 + service 10 + subtotal 100 − discount 5 gives 120.
        If bIsDoneAndSave = True Then
            netTotal = dTotalTax + TotalService + dSubTotalMoney - dTotalDiscountOnAllItem
        End If
    End Sub
    Private Sub SetCompIdAndBranchIdInPrintCrystalReportFile(ByVal compId As Integer, ByVal branchId As Integer)
        ' These are shared fields on PrintCrystalReport, so later print calls that read them use
        ' this company and branch.
        POSBuissnes.PrintCrystalReport.r_CompID = compId
        POSBuissnes.PrintCrystalReport.r_BranchID = branchId
    End Sub
    Private Sub RetirveCustomerDiscount(ByVal IsExit As Boolean)
        ' Nothing happens unless IsExit is True. The discount comes from the group of the customer
        ' selected in the combo, and item discounts are reset only when that discount is not 0.
        If IsExit Then
            CustomerDiscount = DiscountGroupCust(cmdCustumerName.SelectedValue)
            If CustomerDiscount <> 0 Then
                DiscountItems(0, False) 'Reset Discount for Items 
            End If
        End If
    End Sub
    Private Sub CalculationCustomerPointCount()
        ' There are three cases. With points from items, each row adds P_Points × Quantity to the
        ' running CustomerPointCount, which is not reset first. For example, P_Points 2 and
        ' quantity 3 add 6. A row whose lookup returns no data or throws is skipped without
        ' notice.
        If ActiveSalesPoints And ActivePointFromItems Then
            For Rowindex As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                Try
                    Dim dtPointCount As DataTable = Product.GetProductInformations_ByBarCode(dtsAllTable.Tables(0).Rows(Rowindex).Item("P_ID").ToString, CompID, LocalBranchNo).Tables(0)
                    CustomerPointCount += Val(dtPointCount.Rows(0).Item("P_Points").ToString) * dtsAllTable.Tables(0).Rows(Rowindex).Item("Quantity").ToString
                Catch ex As Exception

                End Try
            Next

        ElseIf ActiveSalesPoints Then 'iF POINT FOR CUSTOMER
            ' Any value below 0.0001, including a negative one, is clamped to 0.
            If CustomerPointCount < 0.0001 Then CustomerPointCount = 0
        Else
            ' With sales points turned off, the customer earns no points.
            CustomerPointCount = 0
        End If

    End Sub
    Private Sub SaveedItemsPriceAccordingToLastSale()
        If dtsAllTable.Tables(0).Rows.Count > 0 Then
            For iLoop As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                ' Rows flagged IsReplP1P2 add their TotalPrice to lblP2, which is kept at two
                ' decimals. For example, "5.00" plus 2.5 gives "7.50".
                If dtsAllTable.Tables(0).Rows(iLoop).Item("IsReplP1P2").ToString = "True" Then
                    lblP2.Text = (Val(lblP2.Text) + Val(dtsAllTable.Tables(0).Rows(iLoop).Item("TotalPrice").ToString)).ToString("0.00")
                End If

                ' When SaveSalePrice is on, each row's price is written back to the product for
                ' SalePriceType. UnitPriceWithTDS is used when PricesOfItemPreTax is 0; otherwise
                ' SalePrice is used.
                If SaveSalePrice = True Then
                    If PricesOfItemPreTax = 0 Then
                        Product.UpdatePriceFromInvoice(dtsAllTable.Tables(0).Rows(iLoop).Item("Barcode").ToString, dtsAllTable.Tables(0).Rows(iLoop).Item("UnitPriceWithTDS").ToString, SalePriceType, Val(dtsAllTable.Tables(0).Rows(iLoop).Item("Tax").ToString), CompID, LocalBranchNo)
                    Else
                        Product.UpdatePriceFromInvoice(dtsAllTable.Tables(0).Rows(iLoop).Item("Barcode").ToString, dtsAllTable.Tables(0).Rows(iLoop).Item("SalePrice").ToString, SalePriceType, Val(dtsAllTable.Tables(0).Rows(iLoop).Item("Tax").ToString), CompID, LocalBranchNo)
                    End If
                End If
            Next
        End If
    End Sub
    Private Sub AssigningCustomerInfo(form As frmPayment2)
        ' Copies the card and point results the payment form worked out, so the payment form must
        ' have finished before this is called.
        CustomerCardNo = form.CustomerCardNo
        CustomerPointCount = form.CustomerPointCount
        CustomerPointPayed = form.CustomerPointPayed
        ReturnPointValue = form.ReturnPointValue
    End Sub
    Private Sub AssigningDeliveryValue(ByVal delevry As String)
        ' The value is stored as a string in the shared CSModule field.
        POSBuissnes.CSModule.DeliveryValue2 = delevry
    End Sub
    Private Sub AddNewCustomerFormScreenPayment(ByVal bIsAddNewUser As Boolean)
        ' The customer combo is rebound only when the payment screen added a customer, so the new
        ' one can be picked. In auto-repair mode only customers that have a car are listed.
        If (bIsAddNewUser = True) Then
            If (bSysIsAutoRepair) Then
                cmdCustumerName.DataSource = Customer.SelectAll_CustomerInformations_HaveCar(CompID, LocalBranchNo)
            Else
                cmdCustumerName.DataSource = Customer.GetAll_CustomerInformations(CompID, LocalBranchNo).Tables(0)
            End If
            cmdCustumerName.DisplayMember = "Cust_Name"
            cmdCustumerName.ValueMember = "Cust_ID"
        End If
    End Sub
    Private Sub AssigningBypass(bypass As Boolean)
        Me.bypass = bypass
    End Sub
    Private Sub AssigningDelivery(form As frmPayment2)
        Try
            ' If reading DriverName throws, Delevry becomes 0. The date and time are read outside
            ' the Try, so errors there are not caught.
            Delevry = form.DriverName
        Catch ex As Exception
            Delevry = 0
        End Try
        Driverdate = form.DriverDate
        DriverTime = form.Drivertime
    End Sub
    Private Sub AssigningWaterId()
        Try
            ' When SalesMan is 1, the waiter id comes from SalesManIn and the salesman combo is
            ' reset to 0. Otherwise WaterID keeps its value. Any exception is ignored.
            If (Me.SalesMan = 1) Then
                WaterID = SalesManIn
                CmbSelesMan.SelectedValue = 0
            Else
                WaterID = WaterID
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DealingWithReturnProductWithoutInvoice()
        Dim nNewInvoiceNumber As Integer
        ' Saves a return that has no source invoice. The serial moves below use nNewInvoiceNumber
        ' after this call, not InvoiceNo.
        If ReturnsProduct.AddNew_SalveInv(nNewInvoiceNumber, dtsAllTable.Tables(0), stPoint.pointNo, stCompInfo.compId, stCompInfo.branchId, StoreNo, dtCashier.Rows(0).Item("Users_ID"), InvoiceNo, cmdCustumerName.SelectedValue, oInvoice.ipayment_type_No, Val(CardType)) Then
            'Save Serial To 
            Try
                If dsInformastionserial2.Tables(0).Rows.Count > 0 Then
                    For iLoopSerialNo = 0 To dsInformastionserial2.Tables(0).Rows.Count - 1
                        ' Only serial rows marked Tran are moved. Serial errors do not undo the
                        ' saved return, which is then reported as a failure.
                        If dsInformastionserial2.Tables(0).Rows(iLoopSerialNo)("Tran") = True Then
                            Serial.AddSerialMove(dsInformastionserial2.Tables(0).Rows(iLoopSerialNo)("SerialNumberID"), 0, 0, nNewInvoiceNumber, "0", dsInformastionserial2.Tables(0).Rows(iLoopSerialNo)("ProdactID"))
                        End If
                    Next
                End If
                ' The serial rows are cleared only when every move succeeds; an exception leaves
                ' them in place.
                dsInformastionserial2.Tables(0).Rows.Clear()
            Catch ex As Exception
                UpdateLabelTheChange("ReturnProduct", "Failure")
                Exit Sub
            End Try
            UpdateLabelTheChange("ReturnProduct", "Successfully")
            ' Printing is attempted only after a successful save with serials.
            PrintReturnIncoice()
        Else
            UpdateLabelTheChange("ReturnProduct", "Failure")
        End If
    End Sub
    Private Sub PrintReturnIncoice()
        ' Prints only when setting 202 is on and an invoice number is present.
        If arrSetting(202) = True And InvoiceNo <> "" Then PrintCrystalReport.PrintTheLastReturnInvoiceBySetting()
    End Sub
    ''' <summary>
    ''' Return against an existing invoice. With ReturnInvoiceByCasheir the return is booked to the
    ''' original invoice's cashier, falling back to 1 if the lookup throws or finds no row.
    ''' </summary>
    Private Sub DealingWithReturnProduct2()
        Dim CashierNo As String
        If ReturnInvoiceByCasheir Then
            Try
                Dim Dt_UserOfInvoice As DataTable = Invoice.UserOfInvoice(InvoiceNo)
                If Dt_UserOfInvoice.Rows.Count > 0 Then
                    CashierNo = Dt_UserOfInvoice.Rows(0).Item("Cashier_No").ToString
                Else
                    CashierNo = 1
                End If
            Catch ex As Exception
                CashierNo = 1
            End Try
        Else
            ' Without ReturnInvoiceByCasheir, the cashier chosen in the combo is used.
            CashierNo = cmbCashier.SelectedValue
        End If
        ''------------------------------Return Points -------------------------------
        If arrSetting(137) = True And ReturnCashType = True Then
            ApplyingPointsSystemUponReturn()
        End If

        ''------------------------------selected product to return -------------------------------        
        If SelectedProductToReturn() = True Then
            Dim nReason As Integer = 0
            ' Card reversal runs only for cash returns when CardSetting is set. Any nonzero result
            ' stops the save without a message.
            If CardSetting <> "" And ReturnCashType = True Then
                nReason = ReturnCards(InvoiceNo, stPoint.pointNo, stCompInfo.branchId)
            End If
            '---------------------------insert invoice in Master and slave invoice return---------------------------- 
            If nReason = 0 Then
                Dim nReturnPointValue As Double = 0.0
                ' Payment type is 1 for customer 1 and 7 for anyone else. nReturnPointValue starts
                ' at 0 and is later handed to ReturnProductByPoints.
                If ReturnsProduct.AddNew_SalveInvR(dtsAllTable.Tables(0), stPoint.pointNo, stCompInfo.compId, stCompInfo.branchId, StoreNo, CashierNo, InvoiceNo, cmdCustumerName.SelectedValue, IIf(cmdCustumerName.SelectedValue = 1, 1, 7), 0, nReturnPointValue, ReturnPointsType) Then
                    'Save Serial To 
                    Try
                        If dsInformastionserial2.Tables(0).Rows.Count > 0 Then
                            For iLoopSerialNo = 0 To dsInformastionserial2.Tables(0).Rows.Count - 1
                                If dsInformastionserial2.Tables(0).Rows(iLoopSerialNo)("Tran") = True Then
                                    ' Here the serial moves are tied to the original InvoiceNo,
                                    ' unlike the returns without an invoice, which use the newly
                                    ' saved number.
                                    Serial.AddSerialMove(dsInformastionserial2.Tables(0).Rows(iLoopSerialNo)("SerialNumberID"), 0, 0, InvoiceNo, "0", dsInformastionserial2.Tables(0).Rows(iLoopSerialNo)("ProdactID"))
                                End If
                            Next
                        End If
                        ' When every line was selected, DeletVisitorNo is called for the invoice.
                        If CB_SelectAll.Checked = True Then ReturnsProduct.DeletVisitorNo(InvoiceNo)
                        POSBuissnes.clsShared.DataTableCleaning(dsInformastionserial2.Tables(0))

                    Catch ex As Exception
                    End Try
                    ' Exceptions from the serial step are swallowed, so points handling and the
                    ' success message still follow.
                    ReturnProductByPoints(nReturnPointValue, nPointCardNumber)
                    UpdateLabelTheChange("ReturnProduct", "Successfully")
                    If InvoiceNo <> "" Then
                        If (arrSetting(202) = True) Then
                            PrintCrystalReport.PrintTheLastReturnInvoiceBySetting()
                        End If
                    End If
                Else
                    UpdateLabelTheChange("ReturnProduct", "Failure")
                End If
            End If
        Else
            ShowMessage("PleaseSelectProduct")
        End If
    End Sub
    Private Function SelectedProductToReturn() As Boolean
        ' Returns True at the first row flagged IsReplP1P2, and False for an empty table or one
        ' with no flagged row.
        For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
            If dtsAllTable.Tables(0).Rows(i).Item("IsReplP1P2") = True Then
                Return True
            End If
        Next
        Return False
    End Function
    Private Function SaveDataInvoiceRetrunInMasterAndSlaveReturn()
        Dim bIsAddNewDone As Boolean = False

        ' The same save as in DealingWithReturnProduct2, but with company and branch fixed at 1,
        ' PointNumber as the point, the cashier from dtCashier and no point value. No serials are
        ' moved here.
        If ReturnsProduct.AddNew_SalveInvR(dtsAllTable.Tables(0), PointNumber, 1, 1, StoreNo, dtCashier.Rows(0).Item("Users_ID"), InvoiceNo, cmdCustumerName.SelectedValue, IIf(cmdCustumerName.SelectedValue = 1, 1, 7), 0, 0, ReturnPointsType) Then
            bIsAddNewDone = True
        End If
        ' Returns True only when AddNew_SalveInvR reports success.
        SaveDataInvoiceRetrunInMasterAndSlaveReturn = bIsAddNewDone

    End Function
    Private Sub DealingWithReturnInvoice()
        Dim nNewInvoiceNumber As Integer
        ' Payment type is chosen by customer as in the other return paths, and no card type is
        ' passed.
        If ReturnsProduct.AddNew_SalveInv(nNewInvoiceNumber, dtsAllTable.Tables(0), stPoint.pointNo, stCompInfo.compId, stCompInfo.branchId, StoreNo, dtCashier.Rows(0).Item("Users_ID"), InvoiceNo, cmdCustumerName.SelectedValue, IIf(cmdCustumerName.SelectedValue = 1, 1, 7), 0) Then
            'Save Serial To 
            Try
                If dsInformastionserial2.Tables(0).Rows.Count > 0 Then
                    For iLoopSerialNo = 0 To dsInformastionserial2.Tables(0).Rows.Count - 1
                        If dsInformastionserial2.Tables(0).Rows(iLoopSerialNo)("Tran") = True Then
                            Serial.AddSerialMove(dsInformastionserial2.Tables(0).Rows(iLoopSerialNo)("SerialNumberID"), 0, 0, nNewInvoiceNumber, "0", dsInformastionserial2.Tables(0).Rows(iLoopSerialNo)("ProdactID"))
                        End If
                    Next
                End If
            Catch ex As Exception
            End Try
            ' Serial errors are swallowed above, so the table is cleaned and success is reported
            ' whether or not every serial move succeeded.
            POSBuissnes.clsShared.DataTableCleaning(dsInformastionserial2.Tables(0))
            UpdateLabelTheChange("ReturnProduct", "Successfully")
            PrintReturnIncoice()
        Else
            UpdateLabelTheChange("ReturnProduct", "Failure")
        End If

    End Sub
    Private Sub ProceduresPostReturnProducts()
        ' Puts the form back into normal sale mode after a return: the total button is allowed
        ' again, prices go back to type 1, and the table and hold links are cleared.
        bAllowCallingbtn_Total_Click = True
        AllowToSaveInvoice = True
        dTotalPrice = 0
        btn_Services.BackColor = Color.White
        cmbTypePrice.SelectedIndex = 0
        TypePrice = 1
        nR_ID = -1
        CloseTable = 0
        ' The previous hold number is kept in HoldNumberNew before HoldNumber is cleared to -1.
        HoldNumberNew = HoldNumber
        HoldNumber = -1
        dtsAllTable.Dispose()
        bCloseTheInvoiceAutomaticForTableReservation = False
        AllowIncreaseQty = True
        lblInvoiceNumber.Text = POSBuissnes.Invoice.MaxInvoice(stCompInfo.compId, stCompInfo.branchId)
        ReturnInvoice = False
        tbBarCode.Focus()
        CardType = ""

        ' The customer card and point fields are cleared so the next sale does not inherit them.
        CustomerCardNo = ""
        CustomerPointCount = 0.0
        CustomerPointPayed = 0.0
        ReturnPointValue = 0.0


        cmdCustumerName.Enabled = True
        ' Customer 1 is reselected. The return-selection column is hidden and made read-only
        ' again, while Column3 is shown.
        cmdCustumerName.SelectedValue = 1
        nformationOFOrdersGV.Columns("Column3").Visible = True
        nformationOFOrdersGV.Columns("IsReplP1P2").Visible = False
        nformationOFOrdersGV.Columns("IsReplP1P2").ReadOnly = True
    End Sub
    Private Sub CalculationPaidValueIn_ObjectInvoice()
        ' Order type 2 is handled as a delivery order. When there is tax, the delivery value is
        ' grossed up by DeliveryTaxPer. For example, items totalling 100 plus delivery 10 at 15%
        ' gives 100 + 11.5 = 111.50.
        If oInvoice.iOrder_Type_No = 2 Then 'If Delevry Order 
            If Me.TotalTax > 0 Then
                oInvoice.iPaid_Value = Val(dTotalTax + TotalService + dSubTotalMoney - dTotalDiscountOnAllItem + (DeliveryValue * (1 + (DeliveryTaxPer / 100)))).ToString("N2")
            Else
                oInvoice.iPaid_Value = Val(dTotalTax + TotalService + dSubTotalMoney - dTotalDiscountOnAllItem + DeliveryValue).ToString("N2")
            End If
            lbl_Change.Text = ChangeMessages("Change")
            ' The invoice value label shows the paid value to three decimals, under the change
            ' caption.
            lbl_LastInvoiceValue.Text = ChangeMessages("InvoiceValue") & " " & vbNewLine & oInvoice.iPaid_Value.ToString("0.000")
        Else ' if Not Delevry order 
            ' Non-delivery orders pay tax + service + subtotal − discount, formatted to two
            ' decimals.
            oInvoice.iPaid_Value = Val(dTotalTax + TotalService + dSubTotalMoney - dTotalDiscountOnAllItem).ToString("N2")
        End If
    End Sub
    ''' <summary>
    ''' Credit limit check, only for a customer other than 1 paying by type 7. Outstanding is total
    ''' paid value minus deposited cheques. With Cust_Max 1000, outstanding 700 and dTotalPrice 400,
    ''' 1100 exceeds the limit and the sale is stopped. Any exception shows a message and
    ''' re-enables the total button.
    ''' </summary>
    Private Sub DealingWithInvoiceCredit() 'CheckMaxCustomerCredit
        Try
            Dim dtCustInfo As DataTable, dt_Credit As DataTable, dtCheque As DataTable
            Dim OutstandingAmount As String = ""

            If cmdCustumerName.SelectedValue <> 1 And oInvoice.ipayment_type_No = 7 Then
                'MESSAGE UPON INVOICE CREDIT  
                dtCustInfo = Customer.GetCustomerInformations_ByID(cmdCustumerName.SelectedValue, CompID, LocalBranchNo).Tables(0)
                'OutstandingAmount
                dt_Credit = ReceiptVoucher.ReturnTotalPaymentAll(cmdCustumerName.SelectedValue)
                ' OutstandingAmount is a string. Each step converts it with Val, adds the paid
                ' value or subtracts the deposits, and stores the result back.
                If dt_Credit.Rows.Count > 0 Then OutstandingAmount = Val(OutstandingAmount) + Val(dt_Credit.Rows(0)("Paid_Value").ToString)

                dtCheque = ReceiptVoucher.ReturnTotalDeposite(cmdCustumerName.SelectedValue)
                If dtCheque.Rows.Count > 0 Then OutstandingAmount = Val(OutstandingAmount) - Val(dtCheque.Rows(0)("Value").ToString)

                If dtCustInfo.Rows.Count > 0 Then
                    If dtCustInfo.Rows(0).Item("Cust_Max") < dTotalPrice + OutstandingAmount Then
                        ShowMessage("Invoicevalueisgreaterthanthevalueofclientfacilities")
                        ' Stopping here leaves the invoice unsaved and lets the cashier press
                        ' total again.
                        bAllowCallingbtn_Total_Click = True
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            ShowMessage("DataBaseisNOTconnectedMakesureofNetwork")
            bAllowCallingbtn_Total_Click = True
        End Try
    End Sub
    Private Sub FillChequeNoIn_ObjectIncoice(ByRef form As frmPayment2)
        ' An empty cheque number is stored as -1.
        If form.sChequeN <> String.Empty Then
            oInvoice.iCheque_No = form.sChequeN
        Else
            oInvoice.iCheque_No = -1
        End If
    End Sub
    Private Sub FillTaxFreeCardNoIn_ObjectInvoice(ByRef form As frmPayment2)
        ' An empty tax-free card number is stored as -1.
        If form.sTaxFreeN <> String.Empty Then
            oInvoice.iTax_free_Card_No = form.sTaxFreeN
        Else
            oInvoice.iTax_free_Card_No = -1
        End If
    End Sub
    Private Sub DealingWithGifts(ByRef Form As frmPayment2, ByRef GiftValue As Double)
        ' Checks run in order: no expiry date, then expired (on or before now), then no value,
        ' then a value below subtotal minus the discount label. For example, gift 50 against
        ' subtotal 80 and discount 10 stops, because 50 < 70. Each stop re-enables the total
        ' button and returns.
        If Form.sGiftBarcode <> String.Empty Then
            oInvoice.iGift_Card_No = Form.sGiftBarcode
            If Form.ExpDate = "" Then
                ShowMessage("Nosupportforgiftsthisclient")
                bAllowCallingbtn_Total_Click = True
                Exit Sub
            ElseIf Form.ExpDate <= DateTime.Now Then
                ShowMessage("ExpiredgiftFinished")
                bAllowCallingbtn_Total_Click = True
                Exit Sub
            End If
            ' GiftValue is passed back to the caller before the empty check, so an empty value
            ' returns 0 along with the stop.
            GiftValue = Val(Form.GiftValue)
            If Form.GiftValue = "" Then
                ShowMessage("Nosupportforgiftsthisclient")
                bAllowCallingbtn_Total_Click = True
                Exit Sub
            ElseIf Val(Form.GiftValue) < Val(dSubTotalMoney - Val(lblDISCUNTTOTAL.Text)) Then
                ShowMessage("Theresidualvalueisnotenoughtopaytheinvoicevalue")
                bAllowCallingbtn_Total_Click = True
                Exit Sub
            End If
        Else
            ' -1 marks that no gift card was used.
            oInvoice.iGift_Card_No = -1
        End If
    End Sub
    Private Sub FillInfoNewIncoiceInObjectIncoice()
        ' The header gets status 1, delivery status -1 and captain -1. The store comes from the
        ' combo and the cashier from dtCashier. The payment value is taken from the change label's
        ' text.
        oInvoice.iPrint_copy = 0
        oInvoice.iCompany_No = stCompInfo.compId
        oInvoice.iBranch_No = stCompInfo.branchId
        oInvoice.iStore_No = Val(cmbStore.SelectedValue)
        oInvoice.iCustomer_No = cmdCustumerName.SelectedValue
        oInvoice.iCashier_No = dtCashier.Rows(0).Item("Users_ID")
        oInvoice.ipoint_No = stPoint.pointNo
        oInvoice.iInvoice_Status_No = 1
        oInvoice.iDelivery_Man_No = Delevry
        oInvoice.iDelivery_Status_No = -1
        oInvoice.iCapten_No = -1
        oInvoice.iPayment_Value = lbl_ChangeValue.Text
    End Sub
    Private Sub DealingWithWastedAnsSample(ByVal bTypeIsWasted As Boolean)
        ' Type 1 saves the items as wasted and type 2 as a sample. In both cases the held table
        ' and temporary orders for nR_ID are then deleted and nR_ID is reset to -1. The save
        ' result is not checked.
        If bTypeIsWasted = True Then
            MasterWastedAndSample.AddNew_SalveInv(dtsAllTable.Tables(0), 1, 1, PointNumber, 1, 1, 1, dtCashier.Rows(0).Item("Users_ID"))
            oInvoice.DeleteTable(nR_ID, LocalBranchNo, CompID, False)
            oInvoice.DeleteTempTableOrders(nR_ID)
            nR_ID = -1
            UpdateLabelTheChange("AddAsWasted", "Successfully")
        Else
            MasterWastedAndSample.AddNew_SalveInv(dtsAllTable.Tables(0), 2, 1, PointNumber, 1, 1, 1, dtCashier.Rows(0).Item("Users_ID"))
            oInvoice.DeleteTable(nR_ID, LocalBranchNo, CompID, False)
            oInvoice.DeleteTempTableOrders(nR_ID)
            nR_ID = -1
            UpdateLabelTheChange("AddAssample", "Successfully")
        End If
        CustomerCardNo = ""


    End Sub
    Private Sub DealingWithStaffMeals(ByVal nUserId As Integer)
        ' A user id of -1 means no staff member was chosen, and nothing happens. Otherwise a
        ' failed save shows the connection message, and CustomerCardNo is cleared whether the save
        ' succeeded or not.
        If Not (nUserId = -1) Then
            If Not (MasterStaffMeals.AddNew_SalveInv(dtsAllTable.Tables(0), nUserId, 1, stPoint.pointNo, 1, 1, 1, dtCashier.Rows(0).Item("Users_ID"))) Then
                ShowMessage("DataBaseisNOTconnectedMakesureofNetwork")
            Else
                UpdateLabelTheChange("AddAsStaffExpenses", "Successfully")
            End If
            CustomerCardNo = ""
        End If
    End Sub
End Class
