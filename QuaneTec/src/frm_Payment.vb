Imports System.Net.WebRequestMethods
Imports QuaneTec.BPVB
Imports Newtonsoft.Json.Schema
Public Class frm_Payment
	Dim payment As BPVB.BluePay

	''' <summary>
	''' Set by the constructor and read in Load; -1 selects credit card, RB_350 and auto-fill, while
	''' any other value hides the amount options and auto-fill.
	''' </summary>
	Public V_ActvationType As Integer
	Public Enum ActvationType_Amount
		year = 1
		Threemonths = 2
		OneMonth = 3
	End Enum

	Sub New(ByVal ActvationType As Integer)
		' This call is required by the Windows Form Designer.
		InitializeComponent()

		V_ActvationType = ActvationType
		' Add any initialization after the InitializeComponent() call.

	End Sub
	Private oskProcess As Process
	Private firstName As String = ""
	Private lastName As String = ""
	Private OurSecurityKey = "YOUR_SECURITY_KEY"
	Dim CardNo As String = ""
	Dim CcExpire As String = ""

	Public prevSupupCode As String = ""

	Private Sub frm_Payment_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		MsgBox(SharedFunction.ChangeMessages("ActvationMessage"), , "Example Vendor whats app +15555550100")

		SharedFunction.ChangeLanguage(Me)
		' Places the form at a quarter of the screen width and a fourteenth of its height, e.g.
		' 1920x1080 gives (480, 77).
		Me.Location = New Point((Screen.PrimaryScreen.Bounds.Width / 4), (Screen.PrimaryScreen.Bounds.Height / 14))
		If V_ActvationType = -1 Then
			RB_CreditCard.Checked = True
			RB_350.Checked = True
			chk_AutoFill.Checked = True
		Else
			RB_350.Visible = False
			RB_100.Visible = False
			RB_35.Visible = False
			chk_AutoFill.Checked = False
			chk_AutoFill.Visible = False
		End If
		Txt_CardNo.TabIndex = 0

		Me.lblSlash.Visible = True
		Me.Txt_CardNo.Text = ""
		Me.Txt_CardNo.Focus()
		Me.Txt_CardNo.SelectAll()

		' Stores the code present at load so the timer ignores it and reacts only to a later,
		' different code.
		prevSupupCode = SumUpIntegrationMethods.GetCodeFromAPI()

	End Sub


	''' <summary>
	''' Checks run in order and the first failure shows a message, refocuses the offending box and
	''' returns False. A missing CVV2 falls through to the final check, which returns False without
	''' a message.
	''' </summary>
	Private Function checkFullData() As Boolean
		Dim flag As Boolean = False
		If Me.Txt_CardNo.Text = "" Or Len(Me.Txt_CardNo.Text.Trim) <> 16 Then
			Dim msg As New frm_Msg(SharedFunction.ChangeMessages("CardNomoredigit"), False, 0)
			msg.ShowDialog()
			Me.Txt_CardNo.Focus()


			Me.Txt_CardNo.SelectAll()
			Return flag
		End If
		If Me.Txt_FullName.Text.Trim = "" Then
			Dim msg As New frm_Msg(SharedFunction.ChangeMessages("FullNameCard"), False, 0)
			msg.ShowDialog()
			Me.Txt_FullName.SelectAll()
			Me.Txt_FullName.Focus()
			Return flag
		End If
		' Val of an empty box is 0, so an empty month passes here and is caught by the final
		' check.
		If Val(Me.txtMonth.Text) > 12 Then
			Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PlzEnterValidMonth"), False, 0)
			msg.ShowDialog()
			Me.txtMonth.SelectAll()
			Me.txtMonth.Focus()
			Return flag
		End If
		' Two-digit years are prefixed with "20", e.g. "27" becomes 2027, which must lie between
		' the current year and six years ahead.
		If Val("20" & Me.txtYear.Text.Trim) > DateTime.Now.Year + 6 Or Val("20" & Me.txtYear.Text.Trim) < DateTime.Now.Year Then
			Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PlzEnterValidYear"), False, 0)
			msg.ShowDialog()
			Me.txtYear.SelectAll()
			Me.txtYear.Focus()
			Return flag
		End If
		If Me.Txt_CardNo.Text <> "" And Me.Txt_Cvv2.Text <> "" And Me.Txt_FullName.Text <> "" And Me.txtYear.Text <> "" And Me.txtMonth.Text <> "" And Len(Me.Txt_CardNo.Text.Trim) = 16 Then
			flag = True
		End If
		Return flag
	End Function

	Private Sub txt_Amount_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles Txt_FullName.KeyDown
		If e.KeyCode = Windows.Forms.Keys.Enter Then
			SendKeys.Send("{TAB}")
		End If
	End Sub

	Private Sub SetCustomerInformationBluePay(ExpirationCard, CVV2, city, state, ZIPCode, country, Email, Cust_FirstName)
		' Only Cust_FirstName is forwarded, in both of the first two positions; every other
		' argument is a fixed literal.
		payment.setCustomerInformation(Cust_FirstName, Cust_FirstName, "america", "ohio", "city", "state", "1", "country", "5555550100", "Email", "Comp_Name")
	End Sub

	Private Sub SaveCardInfo()
		If Me.chk_AutoFill.Checked Then
			' Expiry is saved as month followed by year, e.g. "08" and "27" become "0827".
			POSBuissnes.Customer.ModifyCashCardInfo(Me.Txt_CardNo.Text.Trim, Me.txtMonth.Text & Me.txtYear.Text.Trim, Me.Txt_Cvv2.Text.Trim)
		End If
	End Sub

	Private Sub btn_KeyBoard1_Click(sender As Object, e As EventArgs) Handles btn_KeyBoard1.Click
		' If the virtual keyboard process hasn't been started yet, start it
		If oskProcess Is Nothing OrElse oskProcess.HasExited Then
			' Close the previous process if it exists and has exited
			If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
				oskProcess.Close()
			End If

			oskProcess = Process.Start("osk")
		End If

		Me.Show()

		' Returns focus to the card number box so keystrokes from the on-screen keyboard land
		' there.
		Txt_CardNo.Select()
		Me.ActiveControl = Me.Txt_CardNo
		Me.Txt_CardNo.SelectAll()

		Me.Txt_CardNo.Focus()

	End Sub

	Private Sub Txt_CardNo_KeyDown(sender As System.Object, e As KeyEventArgs) Handles Txt_CardNo.KeyDown
		Dim prevText As String = ""

		Dim txtSplit() As String = Me.Txt_CardNo.Text.Split("^")

		' Keeps the raw text, including any swipe data, before it is overwritten below.
		Me.Txt_CardNo.Tag = Me.Txt_CardNo.Text

		If Me.Txt_CardNo.Text.Trim.Length > 15 And e.KeyCode = 13 Then


			Dim splitCredit() As String = Me.Txt_CardNo.Text.Split("^")
			' Swipe text splits on "^" into at least three fields: number, name and a field
			' starting with YYMM. Typed numbers have no "^" and skip this block.
			If splitCredit.Length > 2 Then
				CardNo = splitCredit(0)
				CardNo = CardNo.Replace("%", "")
				CardNo = CardNo.Replace("B", "")
				Me.Txt_CardNo.Text = CardNo


				CcExpire = splitCredit(2).Trim.Substring(0, 4)
				' Reorders YYMM to MM/YY, e.g. "2512" becomes "12/25", so the month is "12" and
				' the year "25".
				CcExpire = CcExpire.Substring(2, 2) & "/" & CcExpire.Substring(0, 2)

				Me.txtMonth.Text = CcExpire.Substring(0, 2).Trim
				Me.txtYear.Text = CcExpire.Substring(3).Trim
				Me.Txt_FullName.Text = txtSplit(1).Trim
				Me.Txt_Cvv2.Focus()


			End If

		ElseIf e.KeyCode = 13 Then
			' A typed number is taken as is when Enter is pressed.
			CardNo = Me.Txt_CardNo.Text.Trim
		End If

		If e.KeyCode = 13 Then
			SendKeys.Send("{TAB}")
		End If

	End Sub

	Private Sub frm_Payment_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
	End Sub

	Private Sub txtMonth_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles txtMonth.KeyDown
		If e.KeyCode = Windows.Forms.Keys.Enter Then
			If Val(Me.txtMonth.Text) > 12 Then
				Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PlzEnterValidMonth"), False, 0)
				msg.ShowDialog()
				Me.txtMonth.Text = ""
				Me.txtMonth.Focus()

			Else
				' Pads a single-digit month, e.g. "8" becomes "08", so month and year join into
				' four characters.
				Me.txtMonth.Text = Me.txtMonth.Text.PadLeft(2, "0")
				SendKeys.Send("{TAB}")
			End If
		End If
	End Sub
	Private Sub txtYear_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles txtYear.KeyDown
		If e.KeyCode = Windows.Forms.Keys.Enter Then
			If Val("20" & Me.txtYear.Text.Trim) > DateTime.Now.Year + 6 Or Val("20" & Me.txtYear.Text) < DateTime.Now.Year Then
				Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PlzEnterValidYear"), False, 0)
				msg.ShowDialog()

				Me.txtYear.Text = ""
				Me.txtYear.Focus()
			Else

				SendKeys.Send("{TAB}")
			End If
		End If
	End Sub
	Private Sub txtMonth_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYear.KeyPress, txtMonth.KeyPress
		Dim ch As Int16 = Asc(e.KeyChar)
		' Accepts digits, backspace (8) and a single "."; any other character is replaced so the
		' box does not receive it.
		If e.KeyChar >= "0" And e.KeyChar <= "9" Or e.KeyChar = "." Or ch = 8 Then
			If e.KeyChar = "." And sender.Text.IndexOf(".") <> -1 And sender.selectedText = "" Then
				e.KeyChar = ""
			End If
		Else
			e.KeyChar = ""
		End If
	End Sub
	Private Sub Txt_Cvv2_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles Txt_Cvv2.KeyDown
		' Only top-row digit keys (KeyValue 48–57) and the listed editing keys pass; all others
		' are suppressed.
		If (e.KeyValue < 48 Or e.KeyValue > 57) And e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Delete And e.KeyCode <> Keys.ShiftKey Then
			e.SuppressKeyPress = True
		End If
		If e.KeyCode = Windows.Forms.Keys.Enter Then
			SendKeys.Send("{TAB}")
		End If
	End Sub
	Private Sub txtZipCode_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles txtZipCode.KeyDown
		If (e.KeyValue < 48 Or e.KeyValue > 57) And e.KeyCode <> Keys.Back And e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Delete And e.KeyCode <> Keys.ShiftKey Then
			e.SuppressKeyPress = True
		End If
		If e.KeyCode = Windows.Forms.Keys.Enter Then
			SendKeys.Send("{TAB}")
		End If
	End Sub

	Private Sub TimerPayment_Tick(sender As Object, e As EventArgs) Handles TimerPayment.Tick

		SumUpIntegrationMethods.Code = SumUpIntegrationMethods.GetCodeFromAPI()

		If Not String.IsNullOrEmpty(SumUpIntegrationMethods.Code) And SumUpIntegrationMethods.Code <> prevSupupCode Then
			' The timer is stopped before the integration so later ticks cannot start it again
			' while a dialog is open; it stays stopped on either outcome.
			TimerPayment.Enabled = False
			Dim prevStatus As IntegrationResponse = SumUpIntegrationMethods.StartSumUpIntegration()
			Dim responseJson As String = Newtonsoft.Json.JsonConvert.SerializeObject(prevStatus)

			' On BadRequest the form stays open, shows a red status label and logs the serialized
			' response. Otherwise it shows the returned status in green, confirms it in a dialog
			' and closes.
			If prevStatus.status = SumUpResponseEnum.BadRequest Then
				V_ActvationType = -1

				Me.lbl_transaction.Visible = True
				Me.lbl_transaction.ForeColor = Color.Red
				Me.lbl_transaction.Text = $"{Integer.Parse(prevStatus.status.ToString())} - Integration Failed"
				POSBuissnes.Rest.WriteOnLogFile(responseJson)

			Else
				Me.lbl_transaction.Visible = True

				Me.lbl_transaction.ForeColor = Color.Green
				Me.lbl_transaction.Text = SumUpIntegrationMethods.sumUpResponse.status

				Dim msg As New frm_Msg(Me.lbl_transaction.Text, False, 0)
				msg.ShowDialog()
				Me.Close()

			End If

		End If

	End Sub

	Private Sub txtMonth_TextChanged(sender As Object, e As EventArgs) Handles txtMonth.TextChanged

	End Sub
End Class
