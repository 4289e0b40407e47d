''' <summary>
''' Captures an incoming purchase voucher: a header with serial, store, supplier, supplier invoice
''' number and three dates, plus item lines collected in GV_Details. The form opens with its inputs
''' disabled. New enables and clears them. Each item line is pushed into the grid when focus leaves
''' the expiry box. Save runs CheckData and then passes the header fields to
''' POSBuissnes.IncomingVouchers_Master, inserting or updating according to InsertScr, and the form
''' is cleared whatever result comes back.
''' </summary>
Public Class frm_IncomingVoucher

    ''' <summary>
    ''' When True, Save calls SaveData to insert; otherwise it calls UpdateData. Within this class
    ''' it is only read, by btnSave_Click.
    ''' </summary>
    Public InsertScr As Boolean

    Public Sub New()
        MyBase.New()
        ChangeLayoutLanguage()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        ' EnableControls also resets the toolbar so that Save is on and Update and Delete are off.
        ' ClearControls then wipes the header, item boxes, totals and grid for a fresh voucher.
        Me.EnableControls()
        Me.ClearControls()
        Me.txtIncomVouch_M_Srl.Focus()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click

        Me.Close()
    End Sub

    Private Function CheckData() As Boolean

        ' Stays True on every path, but it is copied into the result only when all checks pass. An
        ' early failure leaves CheckData at its default of False.
        Dim flag As Boolean

        flag = True

        ' Checks run in a fixed order and stop at the first failure, which shows its localised
        ' message and takes focus, so the user fixes one field at a time.
        If Trim(txtIncomVouch_M_Srl.Text) = "" Then
            Dim message As New frm_Msg((ChangeMessages("PleaseEnterBillPurchaseNumber")), False, 0)
            message.ShowDialog()
            flag = False
            txtIncomVouch_M_Srl.Focus()
        ElseIf cmbStore_No.SelectedIndex = -1 Then
            Dim message As New frm_Msg(ChangeMessages("PleaseSelectWhareHouse"), False, 0)
            message.ShowDialog()
            flag = False
            cmbStore_No.Focus()

        ElseIf cmbCusvenNo.SelectedIndex = -1 Then
            Dim message As New frm_Msg(ChangeMessages("PleaseSelectSupplier"), False, 0)
            message.ShowDialog()
            flag = False
            cmbCusvenNo.Focus()

        ElseIf txtIncomVouch_Cusven.Text = "" Then
            Dim message As New frm_Msg(ChangeMessages("PleaseSelectSupplierBillNo"), False, 0)
            message.ShowDialog()
            flag = False
            txtIncomVouch_Cusven.Focus()

        ElseIf txtRequestDate.Text = "" Or IsDate(txtRequestDate.Text) = False Then
            Dim message As New frm_Msg(ChangeMessages("PleaseEnterOrderDate"), False, 0)
            message.ShowDialog()
            flag = False
            txtRequestDate.Focus()

        ElseIf txtIncomVouch_InDate.Text = "" Or IsDate(txtIncomVouch_InDate.Text) = False Then
            Dim message As New frm_Msg(ChangeMessages("PleaseEnterEntaryDate"), False, 0)
            message.ShowDialog()
            flag = False
            txtIncomVouch_InDate.Focus()

        ElseIf txtIncomVouch_Date.Text = "" Or IsDate(txtIncomVouch_Date.Text) = False Then
            Dim message As New frm_Msg(ChangeMessages("PleaseEnterBillDate"), False, 0)
            message.ShowDialog()
            flag = False
            txtIncomVouch_Date.Focus()

        ElseIf GV_Details.Rows.Count = 0 Then
            Dim message As New frm_Msg(ChangeMessages("PleaseEnterOnItemAtMinimum"), False, 0)
            message.ShowDialog()
            flag = False
            txtP_BarCode.Focus()

        Else
            CheckData = flag

        End If
    End Function

    Private Sub ClearControls()

        txtUserInsert.Text = ""
        txtLastUserInsert.Text = ""
        txtIncomVouch_M_Srl.Text = ""
        txtIncomVouch_M_ID.Text = ""
        cmbStore_No.SelectedIndex = -1
        txtCusvenNo.Text = ""
        cmbCusvenNo.SelectedIndex = -1
        txtIncomVouch_Cusven.Text = ""
        txtRequestDate.Text = ""
        txtIncomVouch_InDate.Text = ""
        txtIncomVouch_Date.Text = ""
        txtNotes.Text = ""

        txtP_BarCode.Text = ""
        txtP_Name.Text = ""
        txtBouns.Text = ""
        txtP_Qty.Text = ""
        txtP_Price.Text = ""
        txtP_EndDate.Text = ""
        txtSubTotalPrice.Text = ""
        txtItemsCount.Text = ""
        txtSumTax.Text = ""
        txtTotalWithoutTax.Text = ""
        txtTotalWithTax.Text = ""
        txtDiscount.Text = ""
        txtInvoiceTotal.Text = ""

        ' Rows are removed here too, so a new voucher starts with an empty grid and the row count
        ' used by the expiry lost-focus handler starts again at 0.
        GV_Details.Rows.Clear()

        txtIncomVouch_M_Srl.Focus()

    End Sub

    Private Sub EnableControls()

        ' EnableButtons must run first: it turns Save off, and the next line turns Save back on.
        EnableButtons()
        btn_StripSave.Enabled = True

        Btn_InsertInvoiceOrder.Enabled = True
        Btn_InsertInvoiceOrder.Enabled = True
        txtUserInsert.Enabled = True
        txtLastUserInsert.Enabled = True
        txtIncomVouch_M_Srl.Enabled = True
        txtIncomVouch_M_ID.Enabled = True
        cmbStore_No.Enabled = True
        txtCusvenNo.Enabled = True
        cmbCusvenNo.Enabled = True
        txtIncomVouch_Cusven.Enabled = True
        txtRequestDate.Enabled = True
        txtIncomVouch_InDate.Enabled = True
        txtIncomVouch_Date.Enabled = True
        txtNotes.Enabled = True

        txtP_BarCode.Enabled = True
        txtP_Name.Enabled = True
        txtBouns.Enabled = True
        txtP_Qty.Enabled = True
        txtP_Price.Enabled = True
        txtP_EndDate.Enabled = True
        txtSubTotalPrice.Enabled = True
        Btn_OpenItemNo.Enabled = True
        Btn_PriceBeforeTax.Enabled = True
        Btn_ReviewCostsBySup.Enabled = True

    End Sub

    Private Sub DisableControls()

        ' Only New and Exit remain usable on the toolbar, because EnableButtons switches Update,
        ' Delete and Save off.
        EnableButtons()

        Btn_InsertInvoiceOrder.Enabled = False
        Btn_InsertInvoiceOrder.Enabled = False
        txtUserInsert.Enabled = False
        txtLastUserInsert.Enabled = False
        txtIncomVouch_M_Srl.Enabled = False
        txtIncomVouch_M_ID.Enabled = False
        cmbStore_No.Enabled = False
        txtCusvenNo.Enabled = False
        cmbCusvenNo.Enabled = False
        txtIncomVouch_Cusven.Enabled = False
        txtRequestDate.Enabled = False
        txtIncomVouch_InDate.Enabled = False
        txtIncomVouch_Date.Enabled = False
        txtNotes.Enabled = False

        txtP_BarCode.Enabled = False
        txtP_Name.Enabled = False
        txtBouns.Enabled = False
        txtP_Qty.Enabled = False
        txtP_Price.Enabled = False
        txtP_EndDate.Enabled = False
        txtSubTotalPrice.Enabled = False
        Btn_OpenItemNo.Enabled = False
        Btn_PriceBeforeTax.Enabled = False
        Btn_ReviewCostsBySup.Enabled = False
    End Sub

    Private Sub EnableButtons()

        ' Shared toolbar state for both editing and read-only modes: New and Exit on, Update,
        ' Delete and Save off.
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False

    End Sub

    Private Sub frmIncomingVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter is turned into a Tab keystroke so the user can move through the fields with Enter.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub frmIncomingVoucher_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)
        ' The form opens read-only until New is pressed.
        Me.DisableControls()
        ' With bSysIsAutoRepair set, the window keeps its horizontal position but is pinned to the
        ' top of the screen.
        If bSysIsAutoRepair = True Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If

        ChangeLanguage(Me)
        ' The grid goes through a local variable and is assigned back, so whatever
        ' ChangeLanguageGrid leaves in that variable becomes GV_Details.
        Dim GvDetailsx As DataGridView
        GvDetailsx = GV_Details
        ChangeLanguageGrid(GvDetailsx)
        GV_Details = GvDetailsx
    End Sub
    'order------------------------------------
    Private Sub txtP_EndDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtP_EndDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Moving focus away raises LostFocus on this box, and that handler is what adds the
            ' line to the grid.
            txtNotes.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This fires every time focus leaves the expiry box. When a barcode is entered, a line is built
    ''' from the current item boxes, the item boxes are cleared, then focus goes back to the barcode
    ''' for the next item.
    ''' </summary>
    Private Sub txtP_EndDate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtP_EndDate.LostFocus
        ' Read before the row is added, so it equals the index the new row will get. With 2 rows
        ' already present, the line goes to row 2.
        Dim RowCount As Integer = GV_Details.Rows.Count
        If Trim(txtP_BarCode.Text) <> "" Then
            InsertDataToGrid(RowCount)
            txtP_BarCode.Text = ""
            txtP_Name.Text = ""
            txtBouns.Text = ""
            txtP_Qty.Text = ""
            txtP_Price.Text = ""
            txtP_EndDate.Text = ""
            txtP_BarCode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' RowNo must be the row count from before Rows.Add, since the new row is appended and then
    ''' addressed by that index. Columns are filled in a fixed order: barcode, name, a fixed unit
    ''' text, quantity and price as typed, line total, then expiry.
    ''' </summary>
    Private Sub InsertDataToGrid(ByVal RowNo As Integer)

        GV_Details.Rows.Add()
        GV_Details.Item(0, RowNo).Value = Trim(txtP_BarCode.Text)
        GV_Details.Item(1, RowNo).Value = Trim(txtP_Name.Text)
        GV_Details.Item(2, RowNo).Value = Trim("Unit")
        GV_Details.Item(3, RowNo).Value = txtP_Qty.Text
        GV_Details.Item(4, RowNo).Value = txtP_Price.Text
        ' Each text is read with Val, so a non-numeric quantity or price counts as zero.
        ' For example, "3" and "2.5" give 7.5.
        GV_Details.Item(5, RowNo).Value = Val(txtP_Qty.Text) * Val(txtP_Price.Text)
        GV_Details.Item(6, RowNo).Value = Format(txtP_EndDate.Text, 2)

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        ' Both branches validate first, and nothing is written if CheckData returns False.
        If InsertScr = True Then
            If CheckData() = True Then
                SaveData()
            End If
        Else
            If CheckData() = True Then
                UpdateData()
            End If
        End If
    End Sub

    Private Sub SaveData()
        Dim ResultAs As Integer
        Dim IncomingVouchers_MaterObj As POSBuissnes.IncomingVouchers_Master
        ' CheckData does not test these for numbers. An empty or non-numeric ID is passed as 0;
        ' CInt throws on a non-numeric serial, supplier invoice number or txtUserInsert.Tag.
        IncomingVouchers_MaterObj = New POSBuissnes.IncomingVouchers_Master(CInt(Val(txtIncomVouch_M_ID.Text)), CInt(txtIncomVouch_M_Srl.Text), CInt(cmbStore_No.SelectedValue), CInt(txtUserInsert.Tag), CDate(txtIncomVouch_Date.Text), txtNotes.Text, CDate(txtIncomVouch_InDate.Text), CDate(txtRequestDate.Text), CInt(cmbCusvenNo.SelectedValue), CInt(txtIncomVouch_Cusven.Text))
        ResultAs = IncomingVouchers_MaterObj.IncomingVouchers_Master_Insert()
        ' A result of 0 counts as success. Any other value shows the failure message in the
        ' current interface language.
        Select Case ResultAs
            Case 0
                If InterfaceLanguage = InterfaceArabic Then
                    Dim Msg2 As New frm_Msg("تمت عمليه الحفظ بنجاح", False, 0)
                    Msg2.ShowDialog()
                Else
                    Dim Msg1 As New frm_Msg("Saved......Succesfully", False, 0)
                    Msg1.ShowDialog()
                End If
            Case Else
                If InterfaceLanguage = InterfaceArabic Then
                    Dim Msg3 As New frm_Msg("خطأ خلال عملية الحفظ", False, 0)
                    Msg3.ShowDialog()
                Else
                    Dim Msg3 As New frm_Msg("Fail.......", False, 0)
                    Msg3.ShowDialog()
                End If
        End Select
        ' Clearing runs after either message, so the entered voucher is gone even when the insert
        ' reports failure.
        ClearControls()
    End Sub

    Private Sub UpdateData()
        Dim ResultAs As Integer
        Dim IncomingVouchers_MaterObj As POSBuissnes.IncomingVouchers_Master
        ' Unlike SaveData, the ID is converted with CInt directly, so an empty or non-numeric ID
        ' throws here instead of becoming 0.
        IncomingVouchers_MaterObj = New POSBuissnes.IncomingVouchers_Master(CInt(txtIncomVouch_M_ID.Text), CInt(txtIncomVouch_M_Srl.Text), CInt(cmbStore_No.SelectedValue), CInt(txtUserInsert.Tag), CDate(txtIncomVouch_Date.Text), txtNotes.Text, CDate(txtIncomVouch_InDate.Text), CDate(txtRequestDate.Text), CInt(cmbCusvenNo.SelectedValue), CInt(txtIncomVouch_Cusven.Text))
        ' Same result convention as the insert: 0 means success.
        ResultAs = IncomingVouchers_MaterObj.IncomingVouchers_Master_Update()

        Select Case ResultAs
            Case 0
                If InterfaceLanguage = InterfaceArabic Then
                    Dim Msg2 As New frm_Msg("تمت عمليه التعديل بنجاح", False, 0)
                    Msg2.ShowDialog()
                Else
                    Dim Msg1 As New frm_Msg("Update ...Succesfully", False, 0)
                    Msg1.ShowDialog()
                End If
            Case Else
                If InterfaceLanguage = InterfaceArabic Then
                    Dim Msg3 As New frm_Msg("خطأ خلال عملية التعديل", False, 0)
                    Msg3.ShowDialog()
                Else
                    Dim Msg3 As New frm_Msg("Fail........", False, 0)
                    Msg3.ShowDialog()
                End If
        End Select
        ' The form is cleared whatever the update result, as in SaveData.
        ClearControls()
    End Sub

    Private Sub txtP_EndDate_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles txtP_EndDate.MaskInputRejected

    End Sub

End Class
