Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports System.Text
Imports QuariLia
Imports POSBuissnes
Imports System.ComponentModel
Imports WebEye.Controls.WinForms.WebCameraControl
Imports System.Web
Imports System.Security.Cryptography
Imports System.Net.Http

Partial Public Class frmSalesReport_CustomerCarsMaker_CustomerCars
    Inherits System.Windows.Forms.Form

    Private TotalReturnsValue As Double
    Private TotalReturnsValueWithTax, TotalReturnCost, TotalRetuensProfit As Double
    Private arrSetting() As String
    Private dtProductInformation, dtCustomerCars As DataTable

    Friend WithEvents mtbStartDiscount As TextBox
    Friend WithEvents cmdProduct As ComboBox
    Friend WithEvents dtpEndDate As DateTimePicker
    Friend WithEvents dtpStartDate As DateTimePicker
    Friend WithEvents cmdCashier As ComboBox
    Friend WithEvents cmbGroupItem As ComboBox
    Friend WithEvents mtbEndTime As MaskedTextBox
    Friend WithEvents mtbStartTime As MaskedTextBox
    Friend WithEvents mtbEndDiscount As TextBox
    Friend WithEvents cmdOrderType As ComboBox
    Friend WithEvents cmdTax As ComboBox
    Friend WithEvents cmdPoints As ComboBox
    Friend WithEvents lblTotalProfit As Label
    Friend WithEvents lblTotalCost As Label
    Friend WithEvents lblTotalCostValue As Label
    Friend WithEvents lblTotalProfitValue As Label
    Friend WithEvents lblValueDiff As Label
    Friend WithEvents lblCashTotal As Label
    Friend WithEvents lblExpenses As Label
    Friend WithEvents lblDeleveryCost As Label
    Friend WithEvents lblDeleveryValue As Label
    Friend WithEvents lblGiftTotalValue As Label
    Friend WithEvents lblBeginValue As Label
    Friend WithEvents lblPointValue As Label
    Friend WithEvents chkByShift As CheckBox
    Friend WithEvents lblGiftCard As Label
    Friend WithEvents lblReceipts As Label
    Friend WithEvents cmdPaymentType As ComboBox
    Friend WithEvents cmdCustomers As ComboBox

    ''' <summary>
    ''' Decrypts Base64 TripleDES text using cryptKey and cryptIV. It returns "" for empty input and
    ''' for any failure.
    ''' </summary>
    Function Decrypt(ByVal myText As String) As String
        Dim UTF As New System.Text.UTF8Encoding
        Dim TDES As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Dim MD5 As New System.Security.Cryptography.MD5CryptoServiceProvider

        Try
            If myText.Length = 0 Then
                Return ""
            End If
            Dim buffer As Byte() = Convert.FromBase64String(myText)
            ' MD5 turns any key text into 16 bytes, which TripleDES takes as a two-part key.
            ' cryptIV must hold 8 bytes, the TripleDES block size.
            TDES.Key = MD5.ComputeHash(UTF.GetBytes(cryptKey))
            TDES.IV = cryptIV
            Return UTF.GetString(TDES.CreateDecryptor().TransformFinalBlock(buffer, 0, buffer.Length))
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Refills the expense, receipt, opening-cash, delivery, gift, point and gift-card labels for
    ''' the current filters. Every handler calls it before FillGV_AllMasterInvoice.
    ''' </summary>
    Private Sub FillExpenses()

        ' These totals are reset first so that a query returning no row shows 0.000 rather than
        ' the previous range's figure.
        lblCashTotal.Text = "0.000"
        lblExpenses.Text = "0.000"
        lblReceipts.Text = "0.000"
        lblGiftTotalValue.Text = "0.000"
        lblPointValue.Text = "0.000"
        lblBeginValue.Text = "0.000"
        lblGiftCard.Text = "0.000"
        Dim DeleveryCount_ As Integer = PrintCrystalReport.GetDeleveryCount(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, cmdCashier.SelectedValue, cmdPoints.SelectedValue, mtbStartTime.Text.Trim, mtbEndTime.Text.Trim, TotalReturnsValue, DeliveryValue, lblExpenses.Text, calDelValWithSalesReport, calDelCostWithSalesReport, cmdCashier.Text)
        Dim DeleveryCost_ As Double
        Dim DeleveryValue_ As Double
        ' When a flag is off, its figure is 0, so that delivery label shows 0.000 whatever the
        ' count.
        If calDelCostWithSalesReport Then
            DeleveryCost_ = PrintCrystalReport.GetTheCostOfDelivery(1)
        Else
            DeleveryCost_ = 0
        End If
        If calDelValWithSalesReport Then
            DeleveryValue_ = DeliveryValue
        Else
            DeleveryValue_ = 0
        End If
        Dim dt As DataTable = Expense.GetAll_PointSalesByDate(dtpStartDate.Value.Date, dtpEndDate.Value.Date, cmdPoints.SelectedValue, cmdCashier.SelectedValue)
        If dt.Rows.Count > 0 Then
            ' Val turns an empty or DBNull sum into 0, so the label then shows 0.000.
            lblExpenses.Text = Val(dt.Rows(0).Item("Exp_Value").ToString).ToString("0.000")
        End If

        dt = ReceiptVoucher.GetAll_PointreceiptsByDate(dtpStartDate.Value.Date, dtpEndDate.Value.Date, cmdPoints.SelectedValue, cmdCashier.SelectedValue)
        If dt.Rows.Count > 0 Then
            lblReceipts.Text = Val(dt.Rows(0).Item("Receipt_Voucher_Val").ToString).ToString("0.000")
        End If
        dt = BeginValue.GetBeginValueFromDateToDate(dtpStartDate.Value.Date, dtpEndDate.Value.Date, cmdPoints.SelectedValue)
        If dt.Rows.Count > 0 Then
            lblBeginValue.Text = Val(dt.Rows(0).Item("SumCashValue").ToString).ToString("0.000")
        End If

        If CompanyIncludeTax = False Then
            lblDeleveryValue.Text = (DeleveryValue_ * DeleveryCount_).ToString("0.000")
            lblDeleveryCost.Text = (DeleveryCost_ * DeleveryCount_).ToString("0.000")
        Else
            ' SalePriceType 1 shows delivery figures without adding tax, even when the company
            ' includes tax.
            If SalePriceType = 1 Then
                lblDeleveryValue.Text = (DeleveryValue_ * DeleveryCount_).ToString("0.000")
                lblDeleveryCost.Text = (DeleveryCost_ * DeleveryCount_).ToString("0.000")
            Else
                ' With tax-inclusive pricing and SalePriceType other than 1, each delivery is
                ' raised by its own rate before multiplying by the count. For example, value
                ' 2.000, DeliveryTaxPer 5 and count 10 give 2 × 1.05 × 10 = 21.000.
                lblDeleveryValue.Text = ((DeleveryValue_ * (1 + (DeliveryTaxPer / 100))) * DeleveryCount_).ToString("0.000")
                lblDeleveryCost.Text = ((DeleveryCost_ * (1 + (DeliveryCostTaxPer / 100))) * DeleveryCount_).ToString("0.000")

            End If
        End If

        ' ":" is passed as both times instead of the mask text. So the times typed in mtbStartTime
        ' and mtbEndTime do not reach the gift, point and gift-card queries; only the dates do.
        Dim StartTime As String = ":"
        Dim EndTime As String = ":"
        ' The discount boxes hold percentages, so a typed 15 is passed as 0.15.
        Dim dtHeader As DataTable = SalesReportUI.dtAllCostAndTotalGiftPaymentData(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, StartTime, EndTime, cmdCashier.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue, Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, cmdOrderType.SelectedValue, "", CompanyIncludeTax, SalePriceType)

        If dtHeader.Rows.Count > 0 Then
            lblGiftTotalValue.Text = Val(dtHeader.Rows(0).Item("TotalPrice").ToString).ToString("0.000")

        End If
        Dim dt1 As DataTable = SalesReportUI.dtAllPointValueData(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, StartTime, EndTime, cmdCashier.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdProduct.SelectedValue, cmbGroupItem.SelectedValue, cmdTax.SelectedValue, Val(mtbStartDiscount.Text) / 100, Val(mtbEndDiscount.Text) / 100, cmdPoints.SelectedValue, cmdOrderType.SelectedValue, "", CompanyIncludeTax, SalePriceType)

        If dt1.Rows.Count > 0 Then
            lblPointValue.Text = Val(dt1.Rows(0).Item("PointValue").ToString).ToString("0.000")
        End If
        ' If the gift-card query fails, the error is swallowed and lblGiftCard shows 0.000.
        Try
            Dim dtTotalCardGift As DataTable = SalesReportUI.TotalGiftCardData(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, StartTime, EndTime, cmdCashier.SelectedValue, cmdCustomers.SelectedValue, cmdPaymentType.SelectedValue, cmdPoints.SelectedValue)

            If dtTotalCardGift.Rows.Count > 0 Then
                lblGiftCard.Text = Val(dtTotalCardGift.Rows(0).Item("TotalGift_Value").ToString()).ToString("0.000")
            End If
        Catch ex As Exception

        End Try



    End Sub
    ''' <summary>
    ''' With By Shift checked, this sets the time boxes from clock-in records. One chosen cashier
    ''' gives their own in and out times; -1 gives the first in and last out of the dates. The
    ''' report is then refreshed.
    ''' </summary>
    Private Sub dtpStartDate_CloseUp(sender As Object, e As EventArgs) Handles dtpStartDate.CloseUp

        If chkByShift.Checked = True Then
            If cmdCashier.SelectedValue <> -1 Then
                Dim dtUser As DataTable
                Try
                    dtUser = User.GetUserInformations_ByID(cmdCashier.SelectedValue, LocalBranchNo, CompID).Tables(0)

                    If dtUser.Rows.Count > 0 Then
                        ' EndShift "1" keeps the chosen end date. Any other value, including an
                        ' empty one, sets the end date back to the start date.
                        If dtUser.Rows(0).Item("EndShift").ToString = "1" Then
                        Else
                            dtpEndDate.Value = dtpStartDate.Value
                        End If
                    End If
                Catch ex As Exception

                End Try
                Try
                    ' If the user lookup above threw, dtUser is Nothing and this call throws too.
                    ' The Catch then sets the start time to StartTime, and the end time below
                    ' behaves the same way.
                    Dim dtStart As DataTable = UserInOut.GetUserIn(cmdCashier.SelectedValue, dtpStartDate.Value, dtUser.Rows(0).Item("EndShift").ToString).Tables(0)
                    If dtStart.Rows.Count > 0 Then
                        ' ActionTime comes as CONVERT style 120 text, "yyyy-mm-dd hh:mi:ss", so
                        ' Substring(11, 5) picks out "HH:mm".
                        mtbStartTime.Text = dtStart.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception
                    mtbStartTime.Text = StartTime
                End Try
                Try
                    Dim dtEnd As DataTable = UserInOut.GetUserOut(cmdCashier.SelectedValue, dtpEndDate.Value, dtUser.Rows(0).Item("EndShift").ToString).Tables(0)
                    If dtEnd.Rows.Count > 0 Then
                        mtbEndTime.Text = dtEnd.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbEndTime.Text = EndTime
                    End If
                Catch ex As Exception
                    mtbEndTime.Text = EndTime
                End Try
            Else
                Try
                    Dim dtStart As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                    If dtStart.Rows.Count > 0 Then
                        mtbStartTime.Text = dtStart.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try
                Try
                    Dim dtEnd As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                    If dtEnd.Rows.Count > 0 Then
                        mtbEndTime.Text = dtEnd.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbEndTime.Text = EndTime
                    End If
                Catch ex As Exception

                End Try
            End If
        End If

        FillExpenses()


        FillGV_AllMasterInvoice()
    End Sub


    Private Sub btnRelatedItem_KeyDown(sender As Object, e As KeyEventArgs) Handles btnRelatedItem.KeyDown
        If (e.KeyCode = Keys.Back) Then
            keyDownStrting = ""
        Else
            ' Key codes for A–Z equal the uppercase ASCII letters, so "MASTER" matches whatever
            ' the Shift state. Each exact match flips the four cost and profit labels. Typing on
            ' without Backspace stops it matching again.
            keyDownStrting &= Convert.ToChar(e.KeyCode)
        End If
        If keyDownStrting.Trim = "MASTER" Then
            lblTotalCost.Visible = Not lblTotalCost.Visible
            lblTotalCostValue.Visible = Not lblTotalCostValue.Visible
            lblTotalProfit.Visible = Not lblTotalProfit.Visible
            lblTotalProfitValue.Visible = Not lblTotalProfitValue.Visible
        End If
    End Sub
    ''' <summary>
    ''' Both key handlers share this one buffer. Backspace clears it completely rather than deleting
    ''' one character.
    ''' </summary>
    Private keyDownStrting As String

    Private Sub btnDailyReportToSalesProducts_KeyDown(sender As Object, e As KeyEventArgs) Handles btnDailyReportToSalesProducts.KeyDown
        If (e.KeyCode = Keys.Back) Then
            keyDownStrting = ""
        Else
            ' Unlike the handler above, this path honours the keyboard state, so case counts. This
            ' handler only ever shows lblValueDiff and never hides it.
            keyDownStrting &= GetAsciiCharacter(e.KeyCode)
        End If
        If keyDownStrting.Trim = My.Settings.FirstActiveCode Then
            lblValueDiff.Visible = True
        End If
    End Sub
    Public Declare Function ToAscii Lib "User32.dll" (ByVal uVirtKey As Integer, ByVal uScanCode As Integer, ByVal lpbKeyState() As Byte, ByVal lpChar() As Byte, ByVal uFlags As Integer) As Integer
    Public Declare Function GetKeyboardState Lib "User32.dll" (ByVal pbKeyState() As Byte) As Integer
    Private Function GetAsciiCharacter(ByVal uVirtKey As Integer) As Char
        Dim lpKeyState(255) As Byte
        Dim lpChar(1) As Byte
        GetKeyboardState(lpKeyState)
        ' When the key gives no single character, such as Shift or an arrow, the function returns
        ' Chr(0). Trim does not strip that character, so it spoils the code until Backspace is
        ' pressed.
        If ToAscii(uVirtKey, 0, lpKeyState, lpChar, 0) = 1 Then
            Return Convert.ToChar(lpChar(0))
        End If
    End Function
    Private Sub dtpEndDate_CloseUp(sender As Object, e As EventArgs) Handles dtpEndDate.CloseUp
        If chkByShift.Checked = True Then
            If cmdCashier.SelectedValue <> -1 Then
                Dim dtUser As DataTable
                Try
                    dtUser = User.GetUserInformations_ByID(cmdCashier.SelectedValue, -1, -1).Tables(0)

                    If dtUser.Rows.Count > 0 Then
                        If dtUser.Rows(0).Item("EndShift").ToString = "1" Then
                        Else
                            dtpEndDate.Value = dtpStartDate.Value
                        End If
                    End If
                Catch ex As Exception

                End Try
                Try
                    Dim dtStart As DataTable = UserInOut.GetUserIn(cmdCashier.SelectedValue, dtpStartDate.Value, dtUser.Rows(0).Item("EndShift").ToString).Tables(0)
                    If dtStart.Rows.Count > 0 Then
                        mtbStartTime.Text = dtStart.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try
                Try
                    Dim dtEnd As DataTable = UserInOut.GetUserOut(cmdCashier.SelectedValue, dtpEndDate.Value, dtUser.Rows(0).Item("EndShift").ToString).Tables(0)
                    If dtEnd.Rows.Count > 0 Then
                        ' An end record dated today is replaced by the current clock time. The
                        ' fixed format keeps the hour at index 11, so this slice is always
                        ' "HH:mm".
                        If CDate(dtEnd.Rows(0).Item("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            mtbEndTime.Text = dtEnd.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        mtbEndTime.Text = EndTime
                    End If
                Catch ex As Exception

                End Try
            Else
                Try
                    Dim dtStart As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                    If dtStart.Rows.Count > 0 Then
                        mtbStartTime.Text = dtStart.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try
                Try
                    Dim dtEnd As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                    If dtEnd.Rows.Count > 0 Then
                        If CDate(dtEnd.Rows(0).Item("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            mtbEndTime.Text = dtEnd.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        mtbEndTime.Text = EndTime
                    End If
                Catch ex As Exception

                End Try
            End If
        End If

        FillExpenses()


        FillGV_AllMasterInvoice()
    End Sub

    Private Sub dtpEndDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpEndDate.ValueChanged
        ' While FirstTime is True, value changes skip both the lookups and the refresh.
        If FirstTime = True Then
            Exit Sub
        End If
        If chkByShift.Checked = True Then
            If cmdCashier.SelectedValue <> -1 Then
                Dim dtUser As DataTable
                Try
                    dtUser = User.GetUserInformations_ByID(cmdCashier.SelectedValue, -1, -1).Tables(0)

                    If dtUser.Rows.Count > 0 Then
                        If dtUser.Rows(0).Item("EndShift").ToString = "1" Then
                        Else
                            dtpEndDate.Value = dtpStartDate.Value
                        End If
                    End If
                Catch ex As Exception

                End Try
                Try
                    Dim dtStart As DataTable = UserInOut.GetUserIn(cmdCashier.SelectedValue, dtpStartDate.Value, dtUser.Rows(0).Item("EndShift").ToString).Tables(0)
                    If dtStart.Rows.Count > 0 Then
                        mtbStartTime.Text = dtStart.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try
                Try
                    Dim dtEnd As DataTable = UserInOut.GetUserOut(cmdCashier.SelectedValue, dtpEndDate.Value, dtUser.Rows(0).Item("EndShift").ToString).Tables(0)
                    If dtEnd.Rows.Count > 0 Then
                        If CDate(dtEnd.Rows(0).Item("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            mtbEndTime.Text = dtEnd.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        mtbEndTime.Text = EndTime
                    End If
                Catch ex As Exception

                End Try
            Else
                Try
                    Dim dtStart As DataTable = UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                    If dtStart.Rows.Count > 0 Then
                        mtbStartTime.Text = dtStart.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                    Else
                        mtbStartTime.Text = StartTime
                    End If
                Catch ex As Exception

                End Try
                Try
                    Dim dtEnd As DataTable = UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                    If dtEnd.Rows.Count > 0 Then
                        If CDate(dtEnd.Rows(0).Item("ActionTime").ToString).ToShortDateString = Now.Date.ToShortDateString Then
                            mtbEndTime.Text = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                        Else
                            mtbEndTime.Text = dtEnd.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                        End If
                    Else
                        mtbEndTime.Text = EndTime
                    End If
                Catch ex As Exception

                End Try
            End If
        End If

        FillExpenses()


        FillGV_AllMasterInvoice()
    End Sub
    Private Sub mtbStartDiscount_Validating(sender As Object, e As CancelEventArgs) Handles mtbStartDiscount.Validating
        ' Only values over 100 are rejected. An empty box (Val gives 0) and negative values pass
        ' and refresh the report.
        If Val(mtbStartDiscount.Text) > 100 Then

            If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                SharedFunction.ShowMessageFunction("الحد الأعلى للخصم هو 100 %")
            Else
                SharedFunction.ShowMessageFunction("Max Discount is 100 %")
            End If
            mtbStartDiscount.Text = ""
            mtbStartDiscount.Focus()
            Exit Sub
        End If
        FillExpenses()
        FillGV_AllMasterInvoice()
    End Sub

    Private Sub mtbEndDiscount_Validating(sender As Object, e As CancelEventArgs) Handles mtbEndDiscount.Validating
        If Val(mtbEndDiscount.Text) > 100 Then
            If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                SharedFunction.ShowMessageFunction("الحد الأعلى لنسبة الخصم هو 100 %")
            Else
                SharedFunction.ShowMessageFunction("Max Discount is 100 %")
            End If
            mtbEndDiscount.Text = ""
            mtbEndDiscount.Focus()
            Exit Sub
        End If
        FillExpenses()

        FillGV_AllMasterInvoice()
    End Sub


End Class
