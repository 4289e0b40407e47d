' Holds the form's handlers for posting data to the accounting side, saving card and terminal
' settings, and managing integration records. The cheque, purchase and supplier buttons read rows
' for the chosen date range or the full supplier list. They pass each row to a
' ValroNex.Transaction built from both connection strings. Integration records live in a
' MassIntegrationDb catalog whose connection string is rebuilt from the encrypted first line of
' CS.txt. IntegrationId, set when a list item is selected, is shared between the list handler and
' the save handler. The save handler updates or creates a record, then reloads the list through
' GetAllIntegrationsInfo.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Management
Imports System.Windows
Imports System.Windows.Forms
Imports AxWMPLib
Imports ValroNex
Imports QuariLia
Imports Microsoft.Web.WebView2.Core
Imports Newtonsoft.Json
Imports WebEye.Controls.WinForms.WebCameraControl
Imports WMPLib
Imports System.IO
Imports System.Security.Cryptography
Imports POSDataAccess

Partial Public Class frm_ProgramSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts payment vouchers dated between the two date pickers, one row at a time, with no
    ''' confirmation prompt.
    ''' </summary>
    Private Sub btn_TranschequeAcc_Click(sender As Object, e As EventArgs) Handles btn_TranschequeAcc.Click
        Dim dtSelectCheck As DataTable
        Dim TRANSVC As New ValroNex.Transaction(ConnectionString, ConnectionStringAccount)
        Dim CheckTitle As String
        Debug.Print(dtpStartDate.Text)
        Debug.Print(dtpStartDate.Value)
        ' Dates are passed as short date strings, so their format follows the current culture.
        dtSelectCheck = POSBuissnes.CheqeNew.SelectAllVoucherTypes(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString)

        For itr = 0 To dtSelectCheck.Rows.Count - 1


            Dim supl_acc_ As String = POSBuissnes.SupplierNew.GetSupplerAcc(Str(dtSelectCheck.Rows(itr).Item("Paid_To")))
            Dim CheckAcc As String = ""
            ' Type 2 vouchers need a bank account row. The branch falls back to 1 when BankBrch_No
            ' is null.
            If dtSelectCheck.Rows(itr).Item("Pymnt_Vouch_Type") = 2 Then
                Dim DtBank As New DataTable
                DtBank = POSBuissnes.PaymentVoucher.GetBankAcc(IIf(IsDBNull(dtSelectCheck.Rows(itr).Item("BankBrch_No")), 1, dtSelectCheck.Rows(itr).Item("BankBrch_No")), dtSelectCheck.Rows(itr).Item("Bank_No"))
                ' A missing bank account ends the whole loop. Rows already posted stay posted and
                ' the completion dialog is skipped.
                If DtBank.Rows.Count = 0 Then
                    ChangeMessages("UnabletoSavePaymentVoucher")
                    Return

                End If
                CheckAcc = DtBank.Rows(0).Item("BankAcc")
            Else
                CheckAcc = ""

            End If
            ' Null parts become empty strings. For example, Bank_No 3, Check_No 1234 and a null
            ' Check_Date give " *** 3_1234  :تاريخ الاستحقاق *** ".
            CheckTitle = " *** " & IIf(IsDBNull(dtSelectCheck.Rows(itr).Item("Bank_No")), "", dtSelectCheck.Rows(itr).Item("Bank_No")) & "_" & IIf(IsDBNull(dtSelectCheck.Rows(itr).Item("Check_No")), "", dtSelectCheck.Rows(itr).Item("Check_No")) & " " & " :تاريخ الاستحقاق" & IIf(IsDBNull(dtSelectCheck.Rows(itr).Item("Check_Date")), "", dtSelectCheck.Rows(itr).Item("Check_Date")) & " *** "

            ' Only rows whose type is not 2 reach TransVoucher. For those rows CheckAcc is always
            ' empty.
            If dtSelectCheck.Rows(itr).Item("Pymnt_Vouch_Type") <> 2 Then
                TRANSVC.TransVoucher(dtSelectCheck.Rows(itr).Item("Pymnt_Vouch_ID"), dtSelectCheck.Rows(itr).Item("Pymnt_Vouch_Date"), dtSelectCheck.Rows(itr).Item("Pymnt_Vouch_Val"), dtSelectCheck.Rows(itr).Item("Pymnt_Vouch_Type"), 1, supl_acc_, CheckAcc, dtSelectCheck.Rows(itr).Item("Statment"), CheckTitle, CompID, LocalBranchNo)
            End If
        Next


        Dim msgBox As New frm_Msg("Complete", False)
        msgBox.ShowDialog()
    End Sub
    ''' <summary>
    ''' Loads the purchases in the date range, shows them in the grid, then hands the same table to
    ''' TransferDataByDisplaying for confirmation and posting.
    ''' </summary>
    Private Sub btn_PurchTrans_Click(sender As Object, e As EventArgs) Handles btn_PurchTrans.Click
        Dim dtSelectPurchase As New DataTable
        dtSelectPurchase = POSBuissnes.Purchase.PurchaseBetweenDate(dtpStartDate.Value.ToShortDateString, dtpEndDate.Value.ToShortDateString, True)
        GV_AllMasterPurchase.DataSource = dtSelectPurchase
        TransferDataByDisplaying(dtSelectPurchase)
    End Sub

    ''' <summary>
    ''' Sends every supplier to the accounting side after a Yes/No/Cancel prompt. The label first
    ''' shows the supplier total.
    ''' </summary>
    Private Sub btn_TrasferSupplier_Click(sender As Object, e As EventArgs) Handles btn_TrasferSupplier.Click
        Dim TRANSVC As New ValroNex.Transaction(ConnectionString, ConnectionStringAccount)
        Dim dtSupplier As New DataTable
        Dim bool As Boolean = False
        Dim count As Integer = 0
        dtSupplier = POSBuissnes.SupplierNew.SelectAllSupplier()
        lbl_AllPurchas.Text = "= عدد الموردين  " & dtSupplier.Rows.Count.ToString
        Dim result = MessageBox.Show("message", " are you sure to transfer Data", MessageBoxButtons.YesNoCancel)
        If result = DialogResult.Cancel Then
            MessageBox.Show("Cancel pressed")
        ElseIf result = DialogResult.No Then
            MessageBox.Show("No pressed")
        ElseIf result = DialogResult.Yes Then
            ' Unlike the purchase transfer, a failed supplier does not stop the loop. It is simply
            ' left out of the count shown afterwards.
            For i = 0 To dtSupplier.Rows.Count - 1

                If TRANSVC.TransferSupplier(dtSupplier.Rows(i).Item("Sup_ID"), CompID, LocalBranchNo) Then
                    count = count + 1
                End If
            Next

            lbl_PurchaseTrans.Text = "  عدد الفواتير المرحله " & count
        End If


    End Sub

    ''' <summary>
    ''' Checking IsBusy makes clicks during a running transfer do nothing, because RunWorkerAsync
    ''' would throw if started again.
    ''' </summary>
    Private Sub btn_transferserver_Click(sender As Object, e As EventArgs) Handles btn_transferserver.Click
        If BackgroundWorkerTransfer.IsBusy = False Then
            lbl_TransDataServer.Visible = True
            lbl_TransDataServer.Text = "Sending"
            BackgroundWorkerTransfer.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread, so it must not touch form controls. It only resets TransferComplete
    ''' before the completion handler runs.
    ''' </summary>
    Private Sub BackgroundWorkerTransfer_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorkerTransfer.DoWork
        Dim PostQ As New POSBuissnes.Rest
        TransferComplete = False
    End Sub

    ''' <summary>
    ''' Runs back on the UI thread after DoWork ends. TransferMessage equal to 1 selects the success
    ''' message.
    ''' </summary>
    Private Sub BackgroundWorkerTransfer_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorkerTransfer.RunWorkerCompleted
        lbl_TransDataServer.Visible = True
        lbl_TransDataServer.Text = "Done"
        TransferComplete = True
        If TransferMessage = 1 Then
            ' Each dialog is disposed right after ShowDialog returns, because modal forms are not
            ' disposed automatically when closed.
            Dim msgBox As New frm_Msg(ChangeMessages("transfertoserversuccess"), False)

            msgBox.ShowDialog()
            msgBox.Dispose()

        ElseIf TransferComplete = False Then
            Dim msgBox As New frm_Msg(ChangeMessages("transfertoserverfail"), False)

            msgBox.ShowDialog()
            msgBox.Dispose()
        ElseIf TransferComplete = 2 Then
            Dim msgBox As New frm_Msg(ChangeMessages("noconnection"), False)

            msgBox.ShowDialog()
            msgBox.Dispose()
        ElseIf TransferComplete = 3 Then
            Dim msgBox As New frm_Msg(ChangeMessages("lostdata"), False)

            msgBox.ShowDialog()
            msgBox.Dispose()
        End If
    End Sub

    Private Sub btn_HoldInfo_Click(sender As Object, e As EventArgs) Handles btn_HoldInfo.Click
        Dim frm As New frm_HoldTableInfo
        frm.ShowDialog()
    End Sub

    Private Sub TabP_TabAccountIntegration_Click(sender As Object, e As EventArgs) Handles TabP_TabAccountIntegration.Click

    End Sub
    ''' <summary>
    ''' Asks for confirmation, then posts each purchase in the table in order. Only the Yes answer
    ''' posts anything.
    ''' </summary>
    Private Sub TransferDataByDisplaying(ByVal dtSelectPurchase As DataTable)

        Dim bool As Boolean = False
        Dim count As Integer = 0

        lbl_PurchaseTrans.Text = ""
        lbl_AllPurchas.Text = ""

        ' Shows the invoice total before the prompt, so the user knows how many rows the Yes
        ' answer will post.
        lbl_AllPurchas.Text = "= عدد الفواتير  " & dtSelectPurchase.Rows.Count.ToString
        Dim TRANSVC As New ValroNex.Transaction(ConnectionString, ConnectionStringAccount)

        Dim result = MessageBox.Show("message", " are you sure to transfer Data", MessageBoxButtons.YesNoCancel)
        If result = DialogResult.Cancel Then
            MessageBox.Show("Cancel pressed")
        ElseIf result = DialogResult.No Then
            MessageBox.Show("No pressed")
        ElseIf result = DialogResult.Yes Then
            lbl_PurchaseTrans.Visible = True
            lbl_PurchaseTrans.Text = "Please wait ..."
            For i = 0 To dtSelectPurchase.Rows.Count - 1
                If dtSelectPurchase.Rows(i).Item("Purchase_No") = 10564 Then

                    MsgBox("1111")
                End If

                ' TransactionVoucherBtweenDate returns True on success, and the running count is
                ' written to the label after each success.
                bool = TRANSVC.TransactionVoucherBtweenDate(dtSelectPurchase.Rows(i).Item("Purchase_No"), CompID, LocalBranchNo)
                If bool = True Then
                    count = count + 1
                    lbl_PurchaseTrans.Text = count

                Else
                    ' The first failure stops the run. With five rows and a failure on the third,
                    ' the label shows 2 posted plus the third row's Purchase_No, and rows four and
                    ' five are never tried.
                    lbl_PurchaseTrans.Text = "  عدد الفواتير المرحله " & count & "   اخر فاتوره لم يتم ترحيلها   " & dtSelectPurchase.Rows(i).Item("Purchase_No")

                    Exit Sub
                End If

            Next

            lbl_PurchaseTrans.Text = "  عدد الفواتير المرحله " & count
        End If

    End Sub
    ''' <summary>
    ''' Saves the card settings first, then the per-point card-reader flags. The save result is
    ''' shown even when no point is chosen.
    ''' </summary>
    Private Sub btn_SaveCards_Click(sender As Object, e As EventArgs) Handles btn_SaveCards.Click
        Dim AddOK As Boolean = False
        ' Empty secret key, empty zip code and no selected bank are each sent as 0. The zip code
        ' otherwise goes through Val, so text like "12ab" becomes 12.
        AddOK = POSBuissnes.programsettings.SaveCardSetting(Me.txtAccountId.Text, IIf(Me.txtSecretKey.Text = "", 0, Me.txtSecretKey.Text), Me.cmbMode.Text,
                                                             IIf(cmbBank.SelectedValue Is Nothing, 0, cmbBank.SelectedValue), IIf(Me.txtZipCode.Text = "", 0, Val(Me.txtZipCode.Text)), 1, Me.txtFtpURL.Text.Trim, Me.TxtFtpUserName.Text.Trim, Me.TxtFtpPwd.Text.Trim, variables.CompID, variables.LocalBranchNo, txtPathTransfer.Text.Trim)
        If AddOK = True Then
            Dim msg As New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), 0)
            msg.ShowDialog()

        Else
            Dim msg As New frm_Msg(ChangeMessages("SaveFail"), 0)
            msg.ShowDialog()
        End If

        ' The two point-level flags need a selected point, because SelectedValue is used as the
        ' key.
        If cmdPoints.SelectedIndex = -1 Then
            If InterfaceLanguage = InterfaceArabic Then
                Dim msg As New frm_Msg("الرجاء اختيار رقم النقطة")
                msg.ShowDialog()
            Else
                Dim msg As New frm_Msg("Please choose the point number")
                msg.ShowDialog()
            End If
        Else
            Dim ManualEntry As Boolean = False
            If chk_EnterCardManual.Checked = True Then
                ManualEntry = True
            End If
            ' Both flags are stored under fixed setting codes for the chosen point, with DBNull
            ' for the fourth argument.
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, ManualEntry, "239", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, chk_ReaptCardReader.Checked, "251", DBNull.Value, variables.CompID, variables.LocalBranchNo)
        End If
    End Sub

    Private Sub txtNumberOfCopies_TextChanged(sender As Object, e As EventArgs) Handles txtNumberOfCopies.TextChanged

    End Sub

    ''' <summary>
    ''' numeric_ filters each key press so the account id box accepts only the characters
    ''' ValidType.Number allows.
    ''' </summary>
    Private Sub txtAccountId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAccountId.KeyPress
        Call numeric_(txtAccountId, e, ValidType.Number)
    End Sub

    Private Sub txtZipCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtZipCode.KeyPress
        Call numeric_(txtZipCode, e, ValidType.Number)
    End Sub
    ''' <summary>
    ''' Fills the card fields from the first row returned, if there is one. The four FTP and path
    ''' columns are decrypted before display.
    ''' </summary>
    Private Sub FillCardSetting()
        Dim Dt As New DataTable
        Dt = POSBuissnes.programsettings.GetCardSetting()
        ' Any failure, such as a null column or a failed decrypt, is swallowed. Fields assigned
        ' before the failure keep their new values and the rest keep their old ones.
        Try
            If Dt.Rows.Count = 0 Then Exit Sub
            Me.txtAccountId.Text = Dt.Rows(0).Item("AccountID")
            Me.txtSecretKey.Text = Dt.Rows(0).Item("SecretKey")
            Me.cmbMode.Text = Dt.Rows(0).Item("mode")
            Me.cmbBank.SelectedValue = Dt.Rows(0).Item("BankID")
            Me.txtZipCode.Text = Dt.Rows(0).Item("ZipCode")
            Me.txtFtpURL.Text = Decrypt(Dt.Rows(0).Item("FtpURL"))
            Me.TxtFtpPwd.Text = Decrypt(Dt.Rows(0).Item("FtpPwd"))
            Me.TxtFtpUserName.Text = Decrypt(Dt.Rows(0).Item("FtpUserName"))
            Me.txtPathTransfer.Text = Decrypt(Dt.Rows(0).Item("PathTransfer"))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub fillSetupScreen()
    End Sub

    Private Sub FillCmbPayment()


    End Sub


    Private Sub SelectionCase()


    End Sub
    Private Sub ShowControls_CreditDebit_TSYS(V_Visible As Boolean)


    End Sub

    Private Sub btn_SaveSetup_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Saves the point's payment options and then, if all integration fields are filled, saves the
    ''' integration record.
    ''' </summary>
    Private Sub btn_saveApi_Click(sender As Object, e As EventArgs) Handles btn_saveApi.Click

        ' The first line of CS.txt is decrypted and split on semicolons. The first five segments
        ' are kept and Initial Catalog is set to MassIntegrationDb, so "a;b;c;d;e;Initial
        ' Catalog=X" becomes "a;b;c;d;e;Initial Catalog=MassIntegrationDb;". The line needs at
        ' least five segments. The reader is opened from the current directory, not the program
        ' folder.
        Dim myFile As New IO.StreamReader(IO.Directory.GetCurrentDirectory() & "\CS.txt")
        Dim EncryptConnection As String = myFile.ReadLine
        Dim RealConnection As String = Decrypt(EncryptConnection)
        Dim connArray = RealConnection.Split(";")

        Dim integrationConnectionString As String = $"{connArray(0)};{connArray(1)};{connArray(2)};{connArray(3)};{connArray(4)};Initial Catalog=MassIntegrationDb;"

        If cmdPoints.SelectedIndex = -1 Then
            If InterfaceLanguage = InterfaceArabic Then
                Dim msg As New frm_Msg("الرجاء اختيار رقم النقطة")
                msg.ShowDialog()
            Else
                Dim msg As New frm_Msg("Please choose the point number")
                msg.ShowDialog()
            End If
        Else
            ' Text boxes are saved as typed. Check boxes go through Convert.ToInt16, so checked is
            ' stored as 1 and unchecked as 0.
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, txtSalePercent.Text, "231", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, txtTipPercent.Text, "232", DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, Convert.ToInt16(CB_PhoneNo.Checked), "253", System.DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, Convert.ToInt16(CB_Email.Checked), "254", System.DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, Convert.ToInt16(CB_Name.Checked), "255", System.DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, Convert.ToInt16(CB_Address.Checked), "256", System.DBNull.Value, variables.CompID, variables.LocalBranchNo)
            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, txtTransactionFee.Text, "263", System.DBNull.Value, variables.CompID, variables.LocalBranchNo)

            '' payment ebt

            POSBuissnes.programsettings.SaveSetting(cmdPoints.SelectedValue.ToString, Convert.ToInt16(CB_EBT.Checked), "264", System.DBNull.Value, variables.CompID, variables.LocalBranchNo)

            If InterfaceLanguage = InterfaceArabic Then
                Dim msg As New frm_Msg("تمت عمليه التعديل بنجاح")
                msg.ShowDialog()
            Else
                Dim msg As New frm_Msg("Updated Successfully")
                msg.ShowDialog()
            End If
            Try
                ' Any empty required field skips the integration save silently, after the
                ' "updated" message has already been shown.
                If txtTitle.Text = "" Or txtTitle.Text = "" Or txtBaseUrl.Text = "" Or txtSettings.Text = "" Or txtUrls.Text = "" Then
                    Exit Sub
                End If
                Dim objt As New QuariLia.DALDTO
                objt.Id = IntegrationId
                objt.Title = txtTitle.Text
                objt.BaseURL = txtBaseUrl.Text
                ' SerializeObject on a string stores it as a JSON string literal, so abc is saved
                ' as "abc" with quotes. The list handler reverses this with DeserializeObject.
                objt.Settings = JsonConvert.SerializeObject(txtSettings.Text)
                objt.Links = JsonConvert.SerializeObject(txtUrls.Text)
                objt.Type = cbIntegrationType.SelectedValue
                objt.RequestType = cbRequestType.SelectedValue
                objt.IsActive = cbIsActive.Checked

                Dim isDone As Integer
                ' Update versus create depends on whether the list holds any items, not on whether
                ' one is selected. Update uses the IntegrationId left by the last selection.
                If IntegrationLst.Items.Count > 0 Then
                    isDone = IntegrationDAL.Update(integrationConnectionString, objt, cmdPoints.SelectedValue)
                Else
                    isDone = IntegrationDAL.CreateNew(integrationConnectionString, objt, cmdPoints.SelectedValue)
                End If


                ' A return value of 1 counts as success. The list is then rebuilt from the
                ' database.
                If isDone = 1 Then
                    IntegrationLst.Refresh()
                    GetAllIntegrationsInfo()
                Else
                    MessageBox.Show("Somthing went wrong while adding the integration")
                End If
            Catch ex As Exception
                MessageBox.Show("Ther are missing fields or Somthing went wrong!")
            End Try
        End If


    End Sub

    ''' <summary>
    ''' One handler serves the Back buttons of every tab and closes the whole form.
    ''' </summary>
    Private Sub btn_BackAPI_Click(sender As Object, e As EventArgs) Handles btn_Back2.Click, btn_Back3.Click, btn_Back5.Click, btn_Back6.Click, btn_Back7.Click, btn_Back8.Click, btn_Back9.Click, btn_InvoiceBack.Click, btn_BackAPI.Click, Btn_MBack.Click, btn_BackBlack.Click, btn_BackTransTax.Click
        Me.Close()
    End Sub

    Private Sub ClearTxtIntegration()
        txtTitle.Text = ""
        txtBaseUrl.Text = ""
        txtSettings.Text = ""
        txtUrls.Text = ""
    End Sub

    ''' <summary>
    ''' Choosing the first entry shows the second balance combo and resets it to its first item. Any
    ''' other choice hides it.
    ''' </summary>
    Private Sub cmbBalanceCom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBalanceCom.SelectedIndexChanged

        If cmbBalanceCom.SelectedIndex = 0 Then
            Me.Cmb_BalanceCom.Visible = True
            Me.Cmb_BalanceCom.SelectedIndex = 0

        Else
            Me.Cmb_BalanceCom.Visible = False
        End If
    End Sub

    Private Sub cmdKitchenPrinterType_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdKitchenPrinterType.SelectionChangeCommitted

    End Sub

    Private Sub btn_ExitCards_Click(sender As Object, e As EventArgs) Handles btn_ExitCards.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the selected integration into the edit fields and records its id in IntegrationId for
    ''' the save handler.
    ''' </summary>
    Private Sub IntegrationLst_SelectedIndexChanged(sender As Object, e As EventArgs) Handles IntegrationLst.SelectedIndexChanged
        Try

            Dim myFile As New IO.StreamReader(IO.Directory.GetCurrentDirectory() & "\CS.txt")
            Dim EncryptConnection As String = myFile.ReadLine
            Dim RealConnection As String = Decrypt(EncryptConnection)
            Dim connArray = RealConnection.Split(";")

            Dim integrationConnectionString As String = $"{connArray(0)};{connArray(1)};{connArray(2)};{connArray(3)};{connArray(4)};Initial Catalog=MassIntegrationDb;"

            ' SelectedIndexChanged also fires when the selection is cleared. SelectedItems(0) then
            ' throws, and the Catch block clears the fields.
            IntegrationId = IntegrationLst.SelectedItems(0).Text

            ' The Id text is converted to a number for this comparison. Zero or a negative id
            ' clears the fields instead of querying.
            If IntegrationId > 0 Then
                Dim dt = IntegrationDAL.GetIntegration(integrationConnectionString, cmdPoints.SelectedValue, IntegrationId)

                ' If several rows come back, the fields end up holding the last row's values.
                For Each Row As DataRow In dt.Rows
                    txtTitle.Text = Row("Title").ToString()
                    txtBaseUrl.Text = Row("baseUrl").ToString()
                    txtSettings.Text = JsonConvert.DeserializeObject(Row("settings").ToString())
                    txtUrls.Text = JsonConvert.DeserializeObject(Row("links").ToString())
                    ' The combos are bound with the enum's integer as a string, so the Type and
                    ' Request_Type text must match those value strings.
                    cbIntegrationType.SelectedValue = Row("Type").ToString()
                    cbRequestType.SelectedValue = Row("Request_Type").ToString()
                    cbIsActive.Checked = If(Row("isActive") = True, 1, 0)
                Next
            Else
                txtTitle.Clear()
                txtBaseUrl.Clear()
                txtSettings.Clear()
                txtUrls.Clear()
                cbIntegrationType.SelectedValue = 0
                cbRequestType.SelectedValue = 0
                cbIsActive.Checked = False
            End If
        Catch ex As Exception
            txtTitle.Clear()
            txtBaseUrl.Clear()
            txtSettings.Clear()
            txtUrls.Clear()
            cbIntegrationType.SelectedValue = 0
            cbRequestType.SelectedValue = 0
            cbIsActive.Checked = False
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the integration list for the selected point and rebinds both type combos. It
    ''' rereads CS.txt the same way as the save handler.
    ''' </summary>
    Public Sub GetAllIntegrationsInfo()

        Dim myFile As New IO.StreamReader(IO.Directory.GetCurrentDirectory() & "\CS.txt")
        Dim EncryptConnection As String = myFile.ReadLine
        Dim RealConnection As String = Decrypt(EncryptConnection)
        Dim connArray = RealConnection.Split(";")

        Dim integrationConnectionString As String = $"{connArray(0)};{connArray(1)};{connArray(2)};{connArray(3)};{connArray(4)};Initial Catalog=MassIntegrationDb;"

        IntegrationLst.Items.Clear()
        Dim dt = IntegrationDAL.GetIntegration(integrationConnectionString, cmdPoints.SelectedValue)
        For Each row As DataRow In dt.Rows
            ' Type holds the enum's numeric value as text. Enum.Parse turns it back into the
            ' member so its name is displayed, and an undefined number is shown as the number
            ' itself.
            Dim mytyp As IntegrationEnum = System.Enum.Parse(GetType(IntegrationEnum), row("Type").ToString())
            ' The Id is the item's main text. The selection handler reads it back from there to
            ' find the record.
            Dim lstItm As New System.Windows.Forms.ListViewItem(row("Id").ToString())
            lstItm.SubItems.Add(row("Title").ToString())
            lstItm.SubItems.Add(mytyp.ToString())
            lstItm.SubItems.Add(If(row("isActive") = True, "Active", "Not Active"))
            IntegrationLst.Items.Add(lstItm)
        Next

        ' Integration type Combo
        Dim ResultList As New List(Of KeyValuePair(Of String, String))()
        ' prepare your resultList (List<KeyValuePair<string, string>>)
        For Each mode As IntegrationEnum In [Enum].GetValues(GetType(IntegrationEnum))
            ' Each member becomes a name and integer-string pair. A member with value 2 gives
            ' ("Name", "2"), which is why Key is displayed and Value holds the stored code.
            ResultList.Add(New KeyValuePair(Of String, String)(mode.ToString(), CInt(mode).ToString()))
        Next

        ' fill combo
        cbIntegrationType.DataSource = ResultList
        cbIntegrationType.DisplayMember = "Key"
        cbIntegrationType.ValueMember = "Value"


        ' Request type Combo
        Dim ResultListRequestType As New List(Of KeyValuePair(Of String, String))()
        ' prepare your resultList (List<KeyValuePair<string, string>>)
        For Each mode As RequestType In [Enum].GetValues(GetType(RequestType))
            ' Built the same way as the integration type pairs, so Request_Type values read from
            ' the database can select a combo entry.
            ResultListRequestType.Add(New KeyValuePair(Of String, String)(mode.ToString(), CInt(mode).ToString()))
        Next

        ' fill combo
        cbRequestType.DataSource = ResultListRequestType
        cbRequestType.DisplayMember = "Key"
        cbRequestType.ValueMember = "Value"

    End Sub


End Class
