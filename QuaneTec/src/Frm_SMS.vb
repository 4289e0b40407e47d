' Lets the user store one set of SMS settings and send a message to customers over an HTTP link.
' On load, the group combo is filled with an extra "all groups" entry whose value is -1, and then
' the single stored settings row is read. ID is 1 when a settings row exists and -1 when it does
' not, and Save uses it to choose between insert and update. The checkbox turns the input fields
' and buttons on or off. Send requests the link once for each customer phone in the chosen group
' and reports only the last response. A second button, hidden on load, sends a fixed message over
' SMTP.
Imports System.Net.Mail

Public Class Frm_SMS
    Private Property ID As Integer = -1

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Sub New()
        ' This runs before InitializeComponent, so the form's controls do not exist yet when it is
        ' called.
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub


    Private Sub Frm_SMS_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    Private Sub Frm_SMS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call ChangeLanguage(Me)
            ' FillCat must run before FillData, because FillData sets Cmb_SubCat.SelectedIndex,
            ' and that needs the data source to be bound first. The catch is empty, so any
            ' exception silently skips the remaining steps.
            FillCat()
            FillData()
            Me.btn_SendSms.Visible = False
        Catch ex As Exception

        End Try
    End Sub
    Sub FillCat()
        Try
            Dim dt As New DataTable
            Dim dr As DataRow
            dt = POSBuissnes.CustomerGroup.GetAll_CustomerGroupInformations(CompID, LocalBranchNo).Tables(0)
            dr = dt.NewRow
            dr("Cust_Group_NameEng") = ChangeMessages("AllGroups")
            dr("Cust_Group_Name") = ChangeMessages("AllGroups")
            ' The value -1 marks the "all groups" entry, and btn_Send_Click checks for it to
            ' decide whether to load every customer. Inserting the row at position 0 also gives
            ' this entry index 0.
            dr("Cust_Group_ID") = "-1"
            dt.Rows.InsertAt(dr, 0)
            Cmb_SubCat.DataSource = dt
            If InterfaceLanguage = InterfaceArabic Then
                Cmb_SubCat.DisplayMember = "Cust_Group_Name"
            Else
                Cmb_SubCat.DisplayMember = "Cust_Group_NameEng"
            End If
            Cmb_SubCat.ValueMember = "Cust_Group_ID"
        Catch ex As Exception

        End Try
    End Sub
    Sub FillData()
        Try
            Dim DT As New DataTable
            DT = POSBuissnes.SMS.GetData()
            If DT.Rows.Count > 0 Then
                ' Only the first row is read. A DBNull column makes its conversion throw, so the
                ' fields after it are not filled and ID keeps its previous value.
                Me.CB_SendMsgToCust.Checked = DT.Rows(0).Item("SendMsgToCust")
                Me.txt_KeyNo.Text = DT.Rows(0).Item("KeyNo")
                Me.txt_MsgText.Text = DT.Rows(0).Item("MsgText")
                Me.txt_Link.Text = DT.Rows(0).Item("LinkUrl")
                Me.Msk_SendTime.Text = DT.Rows(0).Item("SendTime")
                ' SubCat holds the combo's position, not a group ID. Save writes SelectedIndex
                ' back, so 0 always means the "all groups" entry.
                Me.Cmb_SubCat.SelectedIndex = DT.Rows(0).Item("SubCat")
                Me.ID = 1
            Else
                Me.ID = -1
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Try
            Dim x As Integer
            If Me.ID = -1 Then
                ' The empty mask text "  :" becomes "00:00" before CDate. A partly typed time such
                ' as "1 :" makes CDate throw, which shows SaveFail.
                x = POSBuissnes.SMS.InsertSMS(Me.CB_SendMsgToCust.Checked, Me.txt_KeyNo.Text, Me.txt_MsgText.Text, Me.txt_Link.Text, CDate(IIf(Me.Msk_SendTime.Text = "  :", "00:00", Me.Msk_SendTime.Text)), Me.Cmb_SubCat.SelectedIndex)
            Else
                x = POSBuissnes.SMS.UpdateSMS(Me.CB_SendMsgToCust.Checked, Me.txt_KeyNo.Text, Me.txt_MsgText.Text, Me.txt_Link.Text, CDate(IIf(Me.Msk_SendTime.Text = "  :", "00:00", Me.Msk_SendTime.Text)), Me.Cmb_SubCat.SelectedIndex)
            End If
            ' A result of 0 sets ID to 1, so the next Save updates instead of inserting. A result
            ' of -1 means the name is a duplicate, and 1 means the save failed. Any other value
            ' shows no message.
            If (x = 0) Then
                Me.ID = 1
                Dim Msg As New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), False, 0)

                Msg.ShowDialog()
            ElseIf x = -1 Then
                Dim Msg As New frm_Msg(ChangeMessages("WorningThisNameAlreadyUsed"), False, 0)
                Msg.ShowDialog()
                Return
            ElseIf x = 1 Then
                Dim Msg As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
                Msg.ShowDialog()
                Return
            End If
        Catch ex As Exception
            Dim Msg As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            Msg.ShowDialog()
        End Try

    End Sub

    Private Sub CB_SendMsgToCust_CheckedChanged(sender As Object, e As EventArgs) Handles CB_SendMsgToCust.CheckedChanged
        Try
            If Me.CB_SendMsgToCust.Checked = True Then
                EnabledControls()
            Else
                DisabledControls()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btn_Send_Click(sender As Object, e As EventArgs) Handles btn_Send.Click
        Dim fullLink As String
        Dim lnkresponse As Net.HttpWebResponse = Nothing
        Dim lnkrequest As Net.HttpWebRequest
        Try
            Dim mobileNo As String
            Dim ds As DataSet
            ' SelectedValue is compared late-bound, so the "all groups" entry with value -1 loads
            ' every customer in the company and branch.
            If Me.Cmb_SubCat.SelectedValue <> -1 Then
                ds = POSBuissnes.Customer.GetCustomer_ByGroupID(Me.Cmb_SubCat.SelectedValue, CompID, LocalBranchNo)
            Else
                ds = POSBuissnes.Customer.GetAll_CustomerInformations(CompID, LocalBranchNo)
            End If
            For i = 0 To ds.Tables(0).Rows.Count - 1
                If ds.Tables(0).Rows(i).Item("Cust_Phone") Is System.DBNull.Value Then
                Else
                    ' The phone goes through Int64, so leading zeros drop ("0501234567" becomes
                    ' "501234567"), and a non-numeric value is skipped so later customers are
                    ' still sent to.
                    Dim phoneNo As Long
                    If Not Long.TryParse(ds.Tables(0).Rows(i).Item("Cust_Phone").ToString, phoneNo) Then Continue For
                    mobileNo = phoneNo.ToString()
                    ' The message text is URL-escaped, but the key number is joined directly in
                    ' front of the phone. For example, key "966" and phone "0501234567" give
                    ' mobile_number=966501234567.
                    fullLink = (txt_Link.Text.Trim() + "?login_name=YOUR_LOGIN_NAME&login_password=YOUR_PASSWORD&msg=" + Uri.EscapeDataString(txt_MsgText.Text.Trim()) + "&mobile_number=" + txt_KeyNo.Text.Trim()) & mobileNo & "&from=YOUR_SENDER_ID%20&charset=windows-1256&unicode=0"
                    lnkrequest = Net.WebRequest.Create(fullLink)
                    ' Only one response is kept open at a time, so only the status of the last
                    ' request reaches the message box.
                    If lnkresponse IsNot Nothing Then lnkresponse.Close()
                    ' If GetResponse throws, the loop ends and no later customers are sent the
                    ' message.
                    lnkresponse = lnkrequest.GetResponse
                End If
            Next
            ' Nothing here means no customer had a usable phone, including when the query returned
            ' no rows.
            If lnkresponse Is Nothing Then
                MessageBox.Show("No message was sent.")
            Else
                MessageBox.Show("Response: " & lnkresponse.StatusDescription)
                lnkresponse.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If lnkresponse IsNot Nothing Then lnkresponse.Close()
        End Try
    End Sub
    Sub EnabledControls()
        Me.txt_KeyNo.Enabled = True
        Me.txt_MsgText.Enabled = True
        Me.txt_Link.Enabled = True
        Me.Msk_SendTime.Enabled = True
        Me.Cmb_SubCat.Enabled = True
        Me.btn_Save.Enabled = True
        Me.btn_Send.Enabled = True
    End Sub

    Sub DisabledControls()
        Me.txt_KeyNo.Enabled = False
        Me.txt_MsgText.Enabled = False
        Me.txt_Link.Enabled = False
        Me.Msk_SendTime.Enabled = False
        Me.Cmb_SubCat.Enabled = False
        Me.btn_Save.Enabled = False
        Me.btn_Send.Enabled = False

    End Sub

    Private Sub btn_SendSms_Click(sender As Object, e As EventArgs) Handles btn_SendSms.Click
            ' The message, phone number and addresses are fixed here. The recipient address is
            ' built by putting the phone number in front of the mailbox name.
            Dim messageBody As String = "Hello, this is a test message"
            Dim phoneNumber As String = "5555555555"
            Dim carrierPrefix As String = "00000000000000"

            Dim smtpClient As New SmtpClient()
            smtpClient.Host = "smtp.gmail.com"
            smtpClient.Port = 587
            smtpClient.EnableSsl = True
            smtpClient.Credentials = New System.Net.NetworkCredential("sender@mail.example", "YOUR_PASSWORD")

            Dim mailMessage As New MailMessage()
            mailMessage.To.Add(phoneNumber + "receiver@mail.example")
            mailMessage.From = New MailAddress(carrierPrefix + "sender@mail.example")
            mailMessage.Subject = "Test SMS"
            mailMessage.Body = messageBody

            ' Send blocks until the SMTP exchange ends. Nothing in this handler catches its
            ' exceptions.
            smtpClient.Send(mailMessage)

            MessageBox.Show("SMS sent successfully!")

    End Sub
End Class
