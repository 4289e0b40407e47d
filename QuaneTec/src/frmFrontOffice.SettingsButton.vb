' Handles the front office settings button. After a car check in auto-repair mode, it shows
' frm_Settings with the cashier's permission flags and then branches on the option number the
' dialog returns. Option 1 loads a past invoice picked in frm_AllInvoiceOfTheSevenDays into the
' shared dtsAllTable and reprices its offer lines, which puts the screen into return mode. Option
' 3 posts the current lines as manufacturing and resets the invoice state. Option 4 closes the
' cash point after a password check, then saves a receipt and prints reports. Options 2 and 5 to 9
' open other screens, a web page, or close the form. Most options read and write form-level fields
' such as dtsAllTable, InvoiceNo, ReturnInvoice and the price and tax settings, so the order of
' steps decides what the rest of the form sees afterwards.
Imports System.Management
Imports System.Data.SqlClient
Imports POSBuissnes
Imports Microsoft.Web.WebView2.Core
Imports Newtonsoft.Json
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports System.CodeDom
Imports System.DirectoryServices
Imports System.Web
Imports System.Web.UI.WebControls
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Imaging
Imports WebEye.Controls.WinForms.WebCameraControl
Imports System.Net.Http
Imports QuariLia
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Data.SqlTypes
Imports POSDataAccess
Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the settings button. It opens frm_Settings with the cashier's permissions and then
    ''' runs the option picked there. Any exception ends the handler at the outer Catch with a
    ''' message.
    ''' </summary>
    Private Sub btnSettings_Click(sender As System.Object, e As System.EventArgs) Handles btn_Settings.Click
        Try
            ' In auto-repair mode a customer's car must be selected first. When
            ' CheckIfSelectCarOfCustomer returns False, the handler ends before the settings
            ' dialog opens.
            If bSysIsAutoRepair Then
                If Not CheckIfSelectCarOfCustomer() Then
                    Exit Sub
                End If
            End If
            ' Returns are offered only when both the first cashier row flag and the global
            ' AllowReturnProductOperation are true. dtCashier must hold at least one row.
            ' ShowOrderSecreen is 0 while the order screen is shown (Active, the first of its setting's
            ' choices): only then is the order display offered.
            Using frmSettings As frm_Settings = New frm_Settings(CBool(dtCashier.Rows(0).Item("AllowReturnProductOperation")) And AllowReturnProductOperation, dtCashier.Rows(0).Item("AllowManufacturingQty"), dtCashier.Rows(0).Item("PrintGiftVoucher"), ShowOrderSecreen = 0, sCustomerCarNumber, cmdCustumerName.SelectedValue)
            ' Only an OK result runs an option. Any other result skips straight to refocusing the
            ' barcode box.
            If frmSettings.ShowDialog = Windows.Forms.DialogResult.OK Then
                Select Case frmSettings.RetVal
                    Case 1
                        ' The change and last-invoice labels are hidden before the password check,
                        ' so they stay hidden even when the password is refused.
                        lbl_Change.Visible = False
                        lbl_ChangeValue.Visible = False
                        lbl_LastInvoiceValue.Visible = False
                        ' The whole return load runs only when the return password is accepted.
                        ' The customer reset and the disabling of the customer box after this
                        ' block run either way.
                        If CheckIfPasswordIsCorrect(ReturnProduct_Password) Then
                            If bSysIsAutoRepair Then
                                ' In auto-repair mode the odometer fields, the item panel
                                ' background and the stored car number are cleared, so that no car
                                ' data from the previous sale is carried into the return.
                                tbCurrentOdometer.Text = 0
                                tbLastOdometer.Text = 0
                                tbTraveledDistance.Text = 0
                                itemOfGroupPNL.BackgroundImage = Nothing
                                If bSysIsAutoRepair Then
                                    cmdCustumerName.Text = SharedFunction.ChangeMessages("Pleaseselectthecustomer")
                                    tbLastOdometer.Text = 0
                                    tbCurrentOdometer.Text = 0
                                    tbTraveledDistance.Text = 0
                                End If
                                sCustomerCarNumber = ""
                            End If

                            ' The invoice picker is created before its filters are set, so
                            ' CustomerID and the report info below are in place when it is shown.
                            Dim frm As frm_AllInvoiceOfTheSevenDays = New frm_AllInvoiceOfTheSevenDays()
                            ' Customer value 1 is treated as no particular customer. The picker
                            ' gets no CustomerID and the report customer text is blanked.
                            If cmdCustumerName.SelectedValue <> 1 Then
                                frm.CustomerID = cmdCustumerName.SelectedValue
                                SalesReportMaker.CustInfo = cmdCustumerName.Text
                            Else
                                SalesReportMaker.CustInfo = ""
                            End If
                            If Not dtsAllTable Is Nothing Then
                                If dtsAllTable.Tables(0).Rows.Count > 0 Then
                                    ' this code is to get and save item barcodes when user search about a specified invoice not when using order information ok
                                    Dim barcodesList = New List(Of String)()
                                    ' Rows with a null or whitespace-only barcode are skipped. Two
                                    ' scanned items "A1" and "B2" give BarcodeInfo "A1,B2".
                                    For Each product As DataRow In dtsAllTable.Tables(0).Rows
                                        If Not IsDBNull(product("Barcode")) Then
                                            If product("Barcode").ToString().Trim() <> "" Then
                                                barcodesList.Add(product("Barcode").ToString())
                                            End If
                                        End If
                                    Next
                                    SalesReportMaker.BarcodeInfo = String.Join(",", barcodesList)
                                Else
                                    SalesReportMaker.BarcodeInfo = ""
                                End If
                            Else
                                SalesReportMaker.BarcodeInfo = ""
                            End If


                            ' Return mode is entered only when an invoice is confirmed in the
                            ' picker. Cancelling leaves the current sale lines as they were.
                            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                StoreNo = frm.StoreNo
                                ReturnCashType = frm.ReturnCash
                                ReturnPointsType = frm.ReturnPoins
                                ' The lines of the chosen invoice are fetched by invoice number
                                ' and point of sale. Both values come from the picker, because
                                ' invoice numbers alone may repeat across points of sale.
                                Dim dtSlavInvoice As DataTable = Invoice.Get_SlaveInvoice(frm.SelectedInvoice, frm.SelectedPos)
                                InvoiceNo = frm.SelectedInvoice
                                ' The current lines are cleared before the fill, so the returned
                                ' invoice's lines are not mixed with an unfinished sale.
                                If dtsAllTable.Tables(0).Rows.Count > 0 Then
                                    dtsAllTable.Tables(0).Clear()
                                End If
                                FillInfoInvoiceToDtsAllTableInRestMain(dtSlavInvoice)
                                Dim P_Qnty As Double, K_Qnty As Double
                                Dim P_Price1 As Double, P_Price2 As Double, P_Price3 As Double
                                ' The repricing depends on the services button colour. When it is
                                ' not white, each offer line is recomputed with its services rate
                                ' zeroed. Otherwise the offer and tax-setting path below is used.
                                If btn_Services.BackColor <> Color.White Then
                                    For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                                        ' Only rows with an offer quantity are touched. Here
                                        ' P_Qnty counts whole offer bundles and K_Qnty the
                                        ' leftover units. For Quantity 7 and OfferQty 3, P_Qnty is
                                        ' Fix(7/3) = 2 and K_Qnty is 7 - 2*3 = 1.
                                        If Val(dtsAllTable.Tables(0).Rows(i)("OfferQty")) > 0 Then
                                            P_Qnty = Fix(Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) / Val(dtsAllTable.Tables(0).Rows(i)("OfferQty")))
                                            K_Qnty = Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) - P_Qnty * Val(dtsAllTable.Tables(0).Rows(i)("OfferQty"))
                                            ' Services is set to 0 before the prices are computed,
                                            ' so the (Services + 1) factors below always equal 1
                                            ' in this branch.
                                            dtsAllTable.Tables(0).Rows(i)("ServicesV") = 0
                                            dtsAllTable.Tables(0).Rows(i)("Services") = 0
                                            If ifCustumerIsTaxFree = False Then
                                                ' For a taxed customer the total is the bundle price
                                                ' times the bundles plus the leftover units at the
                                                ' sale price with tax. With OfferPrice 30, SalePrice
                                                ' 12, Tax 0.15 and the 7/3 example, that is 30*2 +
                                                ' 12*1*1.15 = 73.8.
                                                dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1) * ((Val(dtsAllTable.Tables(0).Rows(i)("Tax")) + 1))
                                                dtsAllTable.Tables(0).Rows(i)("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i)("OfferPrice")) * P_Qnty + Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * K_Qnty * ((Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(i)("Tax")) + 1))
                                            Else
                                                ' A tax-free customer gets the same formulas without
                                                ' the (Tax + 1) factor. TaxV below is still filled
                                                ' from the tax rate.
                                                dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1)
                                                dtsAllTable.Tables(0).Rows(i)("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i)("OfferPrice")) * P_Qnty + Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * K_Qnty * ((Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1))
                                            End If
                                            ' TaxV is taken on the full quantity at the plain sale
                                            ' price, ignoring the offer price. For 7 units at 12
                                            ' with Tax 0.15 it is 12.6.
                                            dtsAllTable.Tables(0).Rows(i)("TaxV") = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * Val(dtsAllTable.Tables(0).Rows(i)("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i)("Tax"))
                                        End If

                                    Next
                                Else
                                    ' In this path a row is repriced only when it has a nonzero
                                    ' offer quantity and at least that many units. Rows below one
                                    ' bundle keep the values the fill gave them.
                                    For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                                        If dtsAllTable.Tables(0).Rows(i)("OfferQty").ToString <> 0 And dtsAllTable.Tables(0).Rows(i)("Quantity") >= dtsAllTable.Tables(0).Rows(i)("OfferQty") Then
                                            P_Qnty = 0
                                            P_Price1 = 0
                                            P_Price2 = 0
                                            P_Price3 = 0
                                            ' Here P_Qnty counts units inside whole bundles, not
                                            ' bundles. Integer division gives (7 \ 3)*3 = 6 for
                                            ' Quantity 7 and OfferQty 3, and K_Qnty is 7 - 6 = 1.
                                            P_Qnty = (dtsAllTable.Tables(0).Rows(i)("Quantity").ToString \ CDbl(dtsAllTable.Tables(0).Rows(i)("OfferQty").ToString)) * dtsAllTable.Tables(0).Rows(i)("OfferQty").ToString
                                            K_Qnty = dtsAllTable.Tables(0).Rows(i)("Quantity").ToString - P_Qnty
                                            If P_Qnty > 0 Then
                                                ' P_Price1 is the offer's price per unit. It is
                                                ' taken net of tax except when prices include tax
                                                ' and SalePriceType is not 1. With OfferPrice 30,
                                                ' OfferQty 3 and Tax 0.15, the net value is 10 /
                                                ' 1.15 ≈ 8.70.
                                                If CompanyIncludeTax = True Then
                                                    'if True show price without VAT  if not calculate TotalPrice2-TotalPrice2*Tax
                                                    If SalePriceType = 1 Then
                                                        P_Price1 = dtsAllTable.Tables(0).Rows(i).Item("OfferPrice") / dtsAllTable.Tables(0).Rows(i).Item("OfferQty") / (dtsAllTable.Tables(0).Rows(i)("Tax").ToString + 1)
                                                    Else
                                                        P_Price1 = dtsAllTable.Tables(0).Rows(i).Item("OfferPrice") / dtsAllTable.Tables(0).Rows(i).Item("OfferQty")
                                                    End If

                                                Else
                                                    P_Price1 = dtsAllTable.Tables(0).Rows(i).Item("OfferPrice") / dtsAllTable.Tables(0).Rows(i).Item("OfferQty") / (dtsAllTable.Tables(0).Rows(i)("Tax").ToString + 1)
                                                End If
                                            End If

                                            ' Leftover units are priced from the product record's
                                            ' P_Price1 column, looked up by barcode for this
                                            ' company and branch. With no leftover, P_Price2 stays
                                            ' 0.
                                            If K_Qnty > 0 Then
                                                Dim dtProducts As DataTable = Product.GetProductInformations_ByID(dtsAllTable.Tables(0).Rows(i)("Barcode").ToString(), CompID, LocalBranchNo).Tables(0)
                                                P_Price2 = dtProducts.Rows(0)("P_Price1").ToString
                                            End If

                                            ' These form-level fields are overwritten on every
                                            ' matching row, so after the loop they hold the last
                                            ' repriced row's offer and tax.
                                            prvOfferQty = dtsAllTable.Tables(0).Rows(i)("OfferQty").ToString
                                            prvOfferPrice = dtsAllTable.Tables(0).Rows(i).Item("OfferPrice")
                                            TaxPerc = CDbl(dtsAllTable.Tables(0).Rows(i)("Tax"))
                                            ' In replace-price mode the total is built from the
                                            ' form's current DiscounValue, ServiceValue and
                                            ' ProductPrice rather than from the row, and no tax
                                            ' value is kept.
                                            If IsReplacePrice Then
                                                dtsAllTable.Tables(0).Rows(i)("TotalPrice") = (P_Price1 * P_Qnty + P_Price2 * K_Qnty - DiscounValue + ServiceValue)
                                                dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = ProductPrice

                                                dtsAllTable.Tables(0).Rows(i)("TaxV") = 0
                                            Else
                                                ' With base B = P_Price1*P_Qnty + P_Price2*K_Qnty,
                                                ' the total reduces to B*(1 + TaxPerc - DiscounPerc
                                                ' + ServicePerc). For B 100, tax 0.15, discount 0.1
                                                ' and service 0, it is 105, and TaxV is 15.
                                                dtsAllTable.Tables(0).Rows(i)("TotalPrice") = (P_Price1 * P_Qnty + P_Price2 * K_Qnty) + ((P_Price1 * P_Qnty + P_Price2 * K_Qnty) * (TaxPerc + 1) - (P_Price1 * P_Qnty + P_Price2 * K_Qnty)) - ((P_Price1 * P_Qnty + P_Price2 * K_Qnty) * (DiscounPerc + 1) - (P_Price1 * P_Qnty + P_Price2 * K_Qnty)) + (P_Price1 * P_Qnty + P_Price2 * K_Qnty) * (ServicePerc + 1) - (P_Price1 * P_Qnty + P_Price2 * K_Qnty)
                                                dtsAllTable.Tables(0).Rows(i)("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i)("Services")) + 1) * ((Val(dtsAllTable.Tables(0).Rows(i)("Tax")) + 1))
                                                dtsAllTable.Tables(0).Rows(i)("TaxV") = (P_Price1 * P_Qnty + P_Price2 * K_Qnty) * (1 + TaxPerc) - (P_Price1 * P_Qnty + P_Price2 * K_Qnty)
                                            End If

                                        End If

                                    Next
                                End If

                                ' ReturnInvoice marks the screen as a return. MoneyRequired runs
                                ' only after every row is repriced, so it works from the new
                                ' totals.
                                ReturnInvoice = True

                                MoneyRequired()
                                dtSlavInvoice.Dispose()
                                dtsAllTable.Tables(0).Dispose()
                                ' Quantities cannot be raised while a returned invoice is shown.
                                AllowIncreaseQty = False

                                If dtSlavInvoice.Rows.Count > 0 Then
                                    nformationOFOrdersGV.Rows(0).Selected = True
                                End If
                                ' Relabelling the total button and showing the select-all box set
                                ' up the screen for picking the lines to return. CB_SelectAll
                                ' starts unticked.
                                btn_Total.Text = SharedFunction.ChangeMessages("Return1")
                                CB_SelectAll.Visible = True
                                CB_SelectAll.Checked = False
                                ' The lines to return are ticked in the return column (a click toggles it), which the
                                ' reset after the return hides again.
                                nformationOFOrdersGV.Columns("Column3").Visible = False
                                nformationOFOrdersGV.Columns("IsReplP1P2").Visible = True
                            End If
                            lbl_LastInvoiceValue.Visible = False
                            ' The cashier picker is shown only when returns are not tied to the
                            ' cashier and the system is not in auto-repair mode.
                            cmbCashier.Visible = Not ReturnInvoiceByCasheir And Not bSysIsAutoRepair
                        End If

                        If bSysIsAutoRepair Then
                            cmdCustumerName.Text = SharedFunction.ChangeMessages("Pleaseselectthecustomer")
                        End If
                        ' The customer box is locked after option 1 whether or not the password
                        ' was accepted, so the customer cannot change during a return.
                        cmdCustumerName.Enabled = False
                    Case 2
                        Dim frm As frm_GiftvoucherFromInvoice = New frm_GiftvoucherFromInvoice()
                        frm.ShowDialog()

                    Case 3
                        ' Manufacturing runs only when there are lines. An empty sale does
                        ' nothing, and the reset below is skipped too.
                        If dtsAllTable.Tables(0).Rows.Count > 0 Then
                            Dim ShortageFlag = ""
                            For k As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                                ' For each line, every alternative component row is checked. The
                                ' line quantity times the component's Quntity is the stock needed.
                                ' For 4 units needing 2.5 each against 8 in stock, 10 > 8 marks a
                                ' shortage.
                                Dim dtP_Info As DataTable = Product.SelectQtyFromAlternative(dtsAllTable.Tables(0).Rows(k)("P_ID"))
                                If dtP_Info.Rows.Count > 0 Then
                                    For k2 As Integer = 0 To dtP_Info.Rows.Count - 1

                                        If Val(dtsAllTable.Tables(0).Rows(k)("Quantity")) * Val(dtP_Info.Rows(k2)("Quntity")) > Val(dtP_Info.Rows(k2)("P_Current_Qnty")) Then ShortageFlag = "1"
                                    Next
                                End If
                            Next
                            ' A shortage only asks for confirmation. Yes still posts the
                            ' manufacturing, so component stock may be drawn below what is on
                            ' hand.
                            If ShortageFlag <> "" Then
                                If MessageBox.Show(SharedFunction.ChangeMessages("Thereisquantitynotenoughtocompleteproductionsdoyouwanttocontinue"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
                                    Exit Sub
                                End If
                            End If
                            ' AddManufacturingQty returning 1 counts as success. Any other value
                            ' shows the failure text. Both outcomes clear InvoiceNo and go on to
                            ' the same reset.
                            If Product.AddManufacturingQty(dtsAllTable.Tables(0), CompID, LocalBranchNo) = 1 Then
                                lbl_ChangeValue.Text = SharedFunction.ChangeMessages("Successfully")
                                lbl_Change.Text = SharedFunction.ChangeMessages("ManufacturingProduct")
                                lbl_LastInvoiceValue.Visible = False
                                lbl_Change.Visible = True
                                lbl_ChangeValue.Visible = True
                                ' The last return invoice is printed only when an invoice number
                                ' is still set from an earlier return load.
                                If InvoiceNo <> "" Then PrintCrystalReport.PrintTheLastReturnInvoiceBySetting()
                                InvoiceNo = ""
                            Else
                                lbl_ChangeValue.Text = SharedFunction.ChangeMessages("Failure")
                                lbl_Change.Text = SharedFunction.ChangeMessages("ManufacturingProduct")
                                lbl_LastInvoiceValue.Visible = False
                                lbl_Change.Visible = True
                                lbl_ChangeValue.Visible = True
                                InvoiceNo = ""
                            End If
                            ' This block returns the register to a fresh sale. Totals, services,
                            ' hold, table and customer card state are cleared, price type 1 is
                            ' restored, and the next invoice number is shown.
                            bAllowCallingbtn_Total_Click = True
                            AllowToSaveInvoice = True
                            dTotalPrice = 0
                            btn_Services.BackColor = Color.White
                            nR_ID = -1
                            cmbTypePrice.SelectedIndex = 0
                            ' The item panel is rebuilt only when the price type actually changes,
                            ' which avoids reloading the buttons for no reason.
                            If TypePrice <> 1 Then
                                TypePrice = 1
                                CreateItemOfGroupAndAddToPanel()
                            End If
                            HoldNumber = -1
                            dtsAllTable.Tables(0).Rows.Clear()
                            MoneyRequired()
                            dtsAllTable.Dispose()
                            bCloseTheInvoiceAutomaticForTableReservation = False
                            AllowIncreaseQty = True
                            lblInvoiceNumber.Text = Invoice.MaxInvoice(CompID, LocalBranchNo)
                            ReturnInvoice = False
                            tbBarCode.Focus()
                            CardType = ""
                            CustomerCardNo = ""
                            CustomerPointCount = 0
                            CustomerPointPayed = 0
                            ReturnPointValue = 0
                            CloseTable = False
                        End If
                    Case 4
                        ' A cash box total of 0 means there is nothing to close. A message naming
                        ' the user is shown and no password is asked.
                        Dim cacheAmount As Double = GetCashBox()
                        If cacheAmount = 0 Then
                            Dim frmN = New frm_Msg(SharedFunction.ChangeMessages("NoprocessofclosingpointandresetCache") & " : " & variables.UserName, False, 0)
                            frmN.ShowDialog()
                            tbBarCode.Focus()
                            Exit Sub
                        End If
                        Using fmp As New frm_Password(False)
                            fmp.ShowDialog()

                            Dim NewPass As String = fmp.returnVlue.ToString

                            Try
                                ' The password "1" is looked up as typed. Any other entry is
                                ' encrypted first, because users are found by their stored
                                ' encrypted password.
                                If NewPass <> "1" Then EncPass = Encrypt(NewPass) Else EncPass = NewPass
                                Dim dtCasheirPrivilge As DataTable = User.SelectUserInformations_ByPassword(EncPass, CompID, LocalBranchNo)
                                ' An unknown password silently ends the close. Only a matching
                                ' user row leads on to the drawer and the cash count.
                                If dtCasheirPrivilge.Rows.Count > 0 Then
                                    Try
                                        ' OpenCashType 1 opens the drawer through the cash printer
                                        ' and logs the drawer action only if it opened. Type 0
                                        ' runs the opendrw program from the run path. Drawer
                                        ' errors never stop the close.
                                        If OpenCashType = 1 Then
                                            Dim drawerOpened As Boolean = OpenCashDrawer.OpenCashDrawerFunction(CashPriterName)
                                            If drawerOpened Then Invoice.CashDrawe_Action(User_ID)
                                        ElseIf OpenCashType = 0 Then
                                            Try
                                                CheckOpenDrawer()
                                                Process.Start(RunPahe.FullName & "\opendrw")
                                                Invoice.CashDrawe_Action(User_ID)
                                            Catch ex As Exception
                                                Dim frmNN = New frm_Msg(SharedFunction.ChangeMessages("ProgramopencashUnattachedonversionpleaserefertotheofficial"), False, 0)
                                                frmNN.ShowDialog()
                                            End Try
                                        End If
                                    Catch ex As Exception

                                    End Try
                                    ' CloseCashType starts at 0, so it stays on the failure
                                    ' outcome unless the save below returns 1.
                                    Dim CloseCashType As Integer = 0
                                    ' The keypad is held as Object because it may be either of two
                                    ' form types. Its okClose, ShowDialog and returnVlue members
                                    ' are reached by late binding.
                                    Dim oKeypad As Object
                                    If DisplayCachCount Then
                                        oKeypad = New Frm_CashCount(False, 2)
                                    Else
                                        oKeypad = New frm_Keypad(-1)
                                    End If
                                    Try
                                        If InterfaceLanguage = InterfaceArabic Then

                                            Dim frmStockInvoice As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("Entertherecipientcashvalue"), False, 0)
                                            frmStockInvoice.ShowDialog()
                                        Else

                                            Dim frmStockInvoice As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("Entertherecipientcashvalue"), False, 0)
                                            frmStockInvoice.ShowDialog()
                                        End If
                                        ' The keypad flags are set before ShowDialog because the
                                        ' shown form reads them while the amount is entered.
                                        bAllowSetMinimumAmountForKeypad = True
                                        oKeypad.okClose = True
                                        oKeypad.ShowDialog()
                                        ' Only a positive counted amount is saved. Zero, an empty
                                        ' entry or text that Val reads as 0 leaves the close
                                        ' without saving and without a message.
                                        If Val(oKeypad.returnVlue) > 0 Then
                                            Dim maxInvoiceNo = Invoice.MaxInvoice(CompID, LocalBranchNo)
                                            ' The receipt gets the next receipt number and records
                                            ' the counted amount against the expected cashAmount.
                                            ' It also stores the invoice number current at closing
                                            ' and the id of the user whose password matched.
                                            CloseCashType = RecepitCash.SaveRecepitCash(RecepitCash.GetMaxRecepitCash, Date.Now, My.Settings.UserId, CSModule.GetPos, oKeypad.returnVlue, maxInvoiceNo, dtCasheirPrivilge.Rows(0)("Users_ID").ToString, cacheAmount, CashInvoice, RetSal)
                                            Dim FUserId As Integer = My.Settings.UserId
                                            Dim FposID As Integer = CSModule.GetPos
                                            Try
                                                ' The Z print is tried only when the save returned
                                                ' 1. Any print error is ignored.
                                                If CloseCashType = 1 Then printZcash(variables.userFdate, variables.userTdate, variables.userFtime, variables.userTtime, FUserId, FposID)
                                            Catch ex As Exception
                                            End Try
                                            If CloseCashType = 1 Then


                                                ' The short sales report covers a range picked by
                                                ' the time of day. Near midnight, before the period
                                                ' start hour, it runs from yesterday.
                                                If PrintShortReportInCloseCash Then
                                                    Dim frmInv As New frmCrystal_ReportsViewer
                                                    Dim startPeriodH As String = arrSetting(146)
                                                    Dim endPeriodH As String = arrSetting(147)
                                                    Dim d1, d2 As Date
                                                    ' The zero-padded 24-hour strings compare correctly
                                                    ' as text. Before startPeriodH:00 (for example
                                                    ' "06:00:00") the report covers yesterday to today.
                                                    ' Otherwise, when StartTime is not "00:00", it
                                                    ' covers today to tomorrow, and otherwise it covers
                                                    ' today only.
                                                    If Date.Now.ToString("HH:mm:ss") >= "00:00:00" And Date.Now.ToString("HH:mm:ss") < startPeriodH & ":00" Then
                                                        d1 = DateAdd(DateInterval.Day, -1, Date.Now)
                                                        d2 = Date.Now.ToString("yyyy/MM/dd")
                                                    ElseIf StartTime <> "00:00" Then
                                                        d1 = Date.Now.ToString("yyyy/MM/dd")
                                                        d2 = DateAdd(DateInterval.Day, 1, Date.Now)
                                                    Else
                                                        d1 = Date.Now.ToString("yyyy/MM/dd")
                                                        d2 = Date.Now.ToString("yyyy/MM/dd")
                                                    End If
                                                    Try
                                                        ' With SalePriceType 1 the report uses the StartTime
                                                        ' and EndTime settings and the raw delivery value.
                                                        ' Otherwise it uses the period hours and adds
                                                        ' delivery tax: a delivery of 10 at 15 percent
                                                        ' becomes 11.5.
                                                        If SalePriceType = 1 Then
                                                            frmInv.r = PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsTypeDetail(d1.ToShortDateString(), d2.ToShortDateString(), My.Settings.UserId, CSModule.GetPos, StartTime, EndTime, TotalReturnsValueWithTax, DeliveryValue, lblExpenses, CalDelValWithSalesReport, CalDelCostWithSalesReport, CompanyIncludeTax, lblGiftTotalValue, "", lblBeginValue, lblPointValue, lblGiftCard, lblReceipts, lblReceipts2, -1, 0, "0", "0", 0, 0, 0, 0, True, -1, -1, -1, False)
                                                        Else
                                                            frmInv.r = PrintCrystalReport.FillTheCrystal_TotalSalesByPaymentsTypeDetail(d1.ToShortDateString(), d2.ToShortDateString(), My.Settings.UserId, CSModule.GetPos, startPeriodH, endPeriodH, TotalReturnsValueWithTax, DeliveryValue * (1 + DeliveryTaxPer / 100), lblExpenses, CalDelValWithSalesReport, CalDelCostWithSalesReport, CompanyIncludeTax, lblGiftTotalValue, "", lblBeginValue, lblPointValue, lblGiftCard, lblReceipts, lblReceipts2, -1, 0, "0", "0", 0, 0, 0, 0, True, -1, -1, -1, False)
                                                        End If

                                                        frmInv.ShowDialog()
                                                        frmInv.Dispose()
                                                    Catch ex As Exception
                                                        ' A failure while building or showing this report
                                                        ' only shows a message. The close itself has already
                                                        ' been saved.
                                                        Dim frm As New frm_Msg(SharedFunction.ChangeMessages("DelayOrder"), False, 0)
                                                        frm.ShowDialog()
                                                    End Try

                                                End If
                                                Try
                                                    Dim frmInv As New frmCrystal_ReportsViewer
                                                    If PrintShortFirstReportInCloseCash Then
                                                        ' dtCasheirPrivilge now holds the Z-reading table.
                                                        ' The number read is one less than GetMaxRecepitCash
                                                        ' now returns, and the save above used that call's
                                                        ' value as its number.
                                                        dtCasheirPrivilge = SalesReportMaker.ZReading(RecepitCash.GetMaxRecepitCash - 1)
                                                        If InterfaceLanguage = InterfaceArabic Then
                                                            ' The Arabic interface prints the Arabic Z-reading
                                                            ' layout. Both layouts go straight to the cash
                                                            ' printer, and any print error is ignored.
                                                            frmInv.DirectPrint("ZreadingArabic", CashPriterName, "", "", "", "") = dtCasheirPrivilge
                                                        Else
                                                            frmInv.DirectPrint("Zreading", CashPriterName, "", "", "", "") = dtCasheirPrivilge
                                                        End If
                                                    End If

                                                Catch ex As Exception

                                                End Try
                                                If InterfaceLanguage = InterfaceArabic Then
                                                    Dim frm As New frm_Msg(SharedFunction.ChangeMessages("HastheprocessofclosingpointandresetCache"), False, 0)
                                                    frm.ShowDialog()
                                                Else
                                                    Dim frm As New frm_Msg(SharedFunction.ChangeMessages("HastheprocessofclosingpointandresetCache"), False, 0)
                                                    frm.ShowDialog()
                                                End If
                                            Else
                                                If InterfaceLanguage = InterfaceArabic Then
                                                    Dim frm As New frm_Msg(SharedFunction.ChangeMessages("Failprocessofclosingpoint"), False, 0)
                                                    frm.ShowDialog()
                                                Else
                                                    Dim frm As New frm_Msg(SharedFunction.ChangeMessages("Failprocessofclosingpoint"), False, 0)
                                                    frm.ShowDialog()
                                                End If
                                                ' A failed save leaves the handler before the
                                                ' barcode box is refocused. The keypad is still
                                                ' disposed by the Finally below.
                                                Exit Sub
                                            End If
                                        End If
                                    Finally
                                        ' The Finally disposes the keypad on every path, including
                                        ' the early exit, through IDisposable because it is typed
                                        ' as Object.
                                        If Not oKeypad Is Nothing Then CType(oKeypad, IDisposable).Dispose()
                                    End Try
                                End If

                            Catch ex As Exception
                                ' Any error from the password lookup through the save shows the
                                ' failure text, in place of the handler's outer error message.
                                Dim frmErr As New frm_Msg(SharedFunction.ChangeMessages("Failprocessofclosingpoint"), False, 0)
                                frmErr.ShowDialog()
                            End Try
                        End Using
                    Case 5
                        ' Closing the form runs only after the settings dialog has already been
                        ' closed.
                        Me.Close()
                    Case 6
                        Try

                            ' The address is opened with the shell's default handler. Any failure
                            ' to start it is ignored.
                            Dim url As String = "https://www.youtube.com/watch?v=b9Clxn2fozw"
                            System.Diagnostics.Process.Start(url)
                        Catch ex As Exception
                        End Try
                    Case 7
                        Dim frmOrderDisplay As New frm_OrderDisplay
                        ' The settings are reloaded only when the order display dialog returns OK.
                        ' The form's settings variables are handed to FillSettingsOfProgram in one
                        ' call.
                        If frmOrderDisplay.ShowDialog = Windows.Forms.DialogResult.OK Then
                            User.FillSettingsOfProgram(DeleteHoldPassword, LetterInTheHold, PricesOfItemPreTax, TypeOfSystemIsRestaurant, ValueOfTaxInGeneral, DeliveryValue, MaxPerOfDiscountInGeneral, sOpenCashPassword, DisplayCustomerScreen, DisplayCustomerScreenPositionX, DisplayCustomerScreenPositionY, CashPriterName, OpenCashType, AllowOpenCash, EnableCustomerDisplayCOM1, DisplayMessagesMethod, EffectivenessCheckVersion, bckShowMsg, bckPass, bckPath, GSShowPurch, DiscountOnCombo, PassDiscountOnCombo, ChangeSalePrice, PassChangeSalePrice, ComboDiscountRate, ReplaceP1P2, ShowPrice2ItemCard, HideCurrQtyAndDiff, PrintHoldBuissnes, ChangeItemQty, ValidDate, CalDelValWithSalesReport, CalDelCostWithSalesReport, ComName, SalePriceType, DeliveryTaxPer, FlavoreTaxPer, DeliveryCostTaxPer, ShowOrderSecreen, OrderXPosition, OrderYPosition, DirectPrintToA4, A4PrinterName, ShowScaleItems, ReturnNoDays, ReturnFromInvoice, NoOfInvoiceCopys, ShowSearchFromBarcode, ActiveOfferPrice, NoOfItemsPerLine, ActiveSalesPoints, CurancyPointCount, PointValue, ShownGroupInSalesInvoice, ActivePointFromItems, ActivePointFromTolals, CheckSysDate, StartTime, EndTime, ShowQtyBtns, AutoBackup, ToTimeDate, ActiveBarcode, PrintHoldBuissnes, PrintInClose, PerformaPrintingType, SplitCustomerOrder, CloseInvoiceTableOrOrder, ActivePrinters, ActiveScreens, SaveSalePrice, TakeAwayBtn, DeliveryBtn, PrintTowCopys, TagPrinterName, ReturnInvoiceByCasheir, PrintInvoiceValue, PrintShortReportInCloseCash, PrintShilfTagType, ActiveEnter, bckAccPath, OrderInformationResolution, PointTransferingServer, AskNoOfVistors, PrintShortFirstReportInCloseCash, FormatDecimals)
                        End If
                    Case 8
                        Dim frmDispatch As New Frm_Dispatch
                        ' Dispatch is opened modeless, so the register stays usable while it is
                        ' open, and owned by it and on top, so that it shows over it. The list
                        ' leaves the top to the dialogs that open meanwhile and can be activated
                        ' over the sales screen, a dialog (Frm_Dispatch).
                        frmDispatch.TopMost = True
                        ' Show(Me) makes the register the owner of the dispatch window, and this
                        ' handler goes on without waiting for it to close.
                        frmDispatch.Show(Me)
                    Case 9
                        Dim PrChecker As New Frm_PriceChecker
                        ' The price checker is modal, so the register waits until it closes.
                        PrChecker.ShowDialog()
                End Select

            End If
            End Using

            ' Focus goes back to the barcode box after every option that does not exit early, so
            ' the next scan lands there.
            tbBarCode.Focus()


        Catch ex As Exception
            ' Any error not caught inside an option shows its raw message.
            Dim frmErr As New frm_Msg(ex.Message, False, 0)
            frmErr.ShowDialog()
        End Try
    End Sub

End Class
