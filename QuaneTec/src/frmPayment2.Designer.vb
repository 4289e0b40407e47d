Partial Class frmPayment2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPayment2))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lbl_Change = New System.Windows.Forms.Label()
        Me.Change = New System.Windows.Forms.Label()
        Me.Total = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblPaymentsAmount = New System.Windows.Forms.Label()
        Me.lbl_TotalEBT = New System.Windows.Forms.Label()
        Me.lblCurrent = New System.Windows.Forms.Label()
        Me.lbl_totalETB = New System.Windows.Forms.Label()
        Me.lbl_TotalNew = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btn_CardReader = New System.Windows.Forms.Button()
        Me.Txt_payment = New System.Windows.Forms.TextBox()
        Me.cb_creditCardP = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.cb_multi = New System.Windows.Forms.CheckBox()
        Me.CB_Premuims = New System.Windows.Forms.CheckBox()
        Me.CB_PayPoint = New System.Windows.Forms.CheckBox()
        Me.lblValueInCurrence = New System.Windows.Forms.Label()
        Me.lbl_Equal = New System.Windows.Forms.Label()
        Me.lblPointValue = New System.Windows.Forms.Label()
        Me.lbl_CteditPoints = New System.Windows.Forms.Label()
        Me.txtCustomerCard = New System.Windows.Forms.TextBox()
        Me.lbl_CustCards = New System.Windows.Forms.Label()
        Me.cmbcreditCardType = New System.Windows.Forms.ComboBox()
        Me.CB_PaymentWay = New System.Windows.Forms.CheckBox()
        Me.btn_Currency = New System.Windows.Forms.CheckBox()
        Me.CB_GiftVoucher = New System.Windows.Forms.CheckBox()
        Me.CB_Cheque = New System.Windows.Forms.CheckBox()
        Me.CB_Credit = New System.Windows.Forms.CheckBox()
        Me.CB_TaxFree = New System.Windows.Forms.CheckBox()
        Me.cbMaster = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tbTaxFree = New System.Windows.Forms.TextBox()
        Me.btnTaxFreeImage = New System.Windows.Forms.Button()
        Me.lblCheque = New System.Windows.Forms.Label()
        Me.tbChequeNo = New System.Windows.Forms.TextBox()
        Me.lblTaxFree = New System.Windows.Forms.Label()
        Me.lblGiftCard = New System.Windows.Forms.Label()
        Me.tbGiftNumber = New System.Windows.Forms.TextBox()
        Me.gvGift = New System.Windows.Forms.DataGridView()
        Me.Col_Owner = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CurrentValue1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Expiry = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnCash = New System.Windows.Forms.Button()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.RB_Table = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_PayBack = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.ok = New System.Windows.Forms.TextBox()
        Me.button0 = New System.Windows.Forms.Button()
        Me.buttonc = New System.Windows.Forms.Button()
        Me.button7 = New System.Windows.Forms.Button()
        Me.button8 = New System.Windows.Forms.Button()
        Me.button9 = New System.Windows.Forms.Button()
        Me.button4 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.button6 = New System.Windows.Forms.Button()
        Me.button3 = New System.Windows.Forms.Button()
        Me.button2 = New System.Windows.Forms.Button()
        Me.button1 = New System.Windows.Forms.Button()
        Me.cmdCustomer = New System.Windows.Forms.ComboBox()
        Me.btn_Wasted = New System.Windows.Forms.Button()
        Me.btn_Sample = New System.Windows.Forms.Button()
        Me.btn_StaffMeals = New System.Windows.Forms.Button()
        Me.btn_ReturnsProduct = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.txtLogoPath = New System.Windows.Forms.TextBox()
        Me.RB_Takeaway = New System.Windows.Forms.RadioButton()
        Me.RB_Delivery = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RB_EBT = New System.Windows.Forms.RadioButton()
        Me.RB_DeleviryPend = New System.Windows.Forms.RadioButton()
        Me.RB_Order = New System.Windows.Forms.RadioButton()
        Me.CB_PrintA4 = New System.Windows.Forms.CheckBox()
        Me.RB_Delivery2 = New System.Windows.Forms.RadioButton()
        Me.imgCompay = New System.Windows.Forms.PictureBox()
        Me.cmbDriver = New System.Windows.Forms.ComboBox()
        Me.lbl_Driver = New System.Windows.Forms.Label()
        Me.lbl_Swipe = New System.Windows.Forms.Label()
        Me.mtbDriver = New System.Windows.Forms.MaskedTextBox()
        Me.dtpDriver = New System.Windows.Forms.DateTimePicker()
        Me.btn_DelaySplash = New System.Windows.Forms.Button()
        Me.lbl_CustomerName = New System.Windows.Forms.Label()
        Me.TimerDelay = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCards = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_PlzWait = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.gvGift, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.imgCompay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Change
        '
        resources.ApplyResources(Me.lbl_Change, "lbl_Change")
        Me.lbl_Change.ForeColor = System.Drawing.Color.Ivory
        Me.lbl_Change.Name = "lbl_Change"
        '
        'Change
        '
        resources.ApplyResources(Me.Change, "Change")
        Me.Change.ForeColor = System.Drawing.Color.Ivory
        Me.Change.Name = "Change"
        '
        'Total
        '
        resources.ApplyResources(Me.Total, "Total")
        Me.Total.ForeColor = System.Drawing.Color.Lime
        Me.Total.Name = "Total"
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.lblPaymentsAmount)
        Me.Panel3.Controls.Add(Me.Total)
        Me.Panel3.Controls.Add(Me.lbl_TotalEBT)
        Me.Panel3.Controls.Add(Me.lblCurrent)
        Me.Panel3.Controls.Add(Me.lbl_totalETB)
        Me.Panel3.Controls.Add(Me.lbl_Change)
        Me.Panel3.Controls.Add(Me.Change)
        Me.Panel3.Controls.Add(Me.lbl_TotalNew)
        Me.Panel3.Name = "Panel3"
        '
        'lblPaymentsAmount
        '
        resources.ApplyResources(Me.lblPaymentsAmount, "lblPaymentsAmount")
        Me.lblPaymentsAmount.ForeColor = System.Drawing.Color.Chartreuse
        Me.lblPaymentsAmount.Name = "lblPaymentsAmount"
        '
        'lbl_TotalEBT
        '
        resources.ApplyResources(Me.lbl_TotalEBT, "lbl_TotalEBT")
        Me.lbl_TotalEBT.ForeColor = System.Drawing.Color.Green
        Me.lbl_TotalEBT.Name = "lbl_TotalEBT"
        '
        'lblCurrent
        '
        resources.ApplyResources(Me.lblCurrent, "lblCurrent")
        Me.lblCurrent.ForeColor = System.Drawing.Color.Lime
        Me.lblCurrent.Name = "lblCurrent"
        '
        'lbl_totalETB
        '
        resources.ApplyResources(Me.lbl_totalETB, "lbl_totalETB")
        Me.lbl_totalETB.ForeColor = System.Drawing.Color.Green
        Me.lbl_totalETB.Name = "lbl_totalETB"
        '
        'lbl_TotalNew
        '
        resources.ApplyResources(Me.lbl_TotalNew, "lbl_TotalNew")
        Me.lbl_TotalNew.ForeColor = System.Drawing.Color.LimeGreen
        Me.lbl_TotalNew.Name = "lbl_TotalNew"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.Btn_CardReader)
        Me.Panel1.Controls.Add(Me.Txt_payment)
        Me.Panel1.Controls.Add(Me.cb_creditCardP)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.cb_multi)
        Me.Panel1.Controls.Add(Me.CB_Premuims)
        Me.Panel1.Controls.Add(Me.CB_PayPoint)
        Me.Panel1.Controls.Add(Me.lblValueInCurrence)
        Me.Panel1.Controls.Add(Me.lbl_Equal)
        Me.Panel1.Controls.Add(Me.lblPointValue)
        Me.Panel1.Controls.Add(Me.lbl_CteditPoints)
        Me.Panel1.Controls.Add(Me.txtCustomerCard)
        Me.Panel1.Controls.Add(Me.lbl_CustCards)
        Me.Panel1.Controls.Add(Me.cmbcreditCardType)
        Me.Panel1.Controls.Add(Me.CB_PaymentWay)
        Me.Panel1.Controls.Add(Me.btn_Currency)
        Me.Panel1.Controls.Add(Me.CB_GiftVoucher)
        Me.Panel1.Controls.Add(Me.CB_Cheque)
        Me.Panel1.Controls.Add(Me.CB_Credit)
        Me.Panel1.Controls.Add(Me.CB_TaxFree)
        Me.Panel1.Controls.Add(Me.cbMaster)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Controls.Add(Me.BtnCash)
        Me.Panel1.Name = "Panel1"
        '
        'Btn_CardReader
        '
        resources.ApplyResources(Me.Btn_CardReader, "Btn_CardReader")
        Me.Btn_CardReader.BackColor = System.Drawing.Color.White
        Me.Btn_CardReader.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btn_CardReader.Name = "Btn_CardReader"
        Me.Btn_CardReader.UseVisualStyleBackColor = False
        '
        'Txt_payment
        '
        resources.ApplyResources(Me.Txt_payment, "Txt_payment")
        Me.Txt_payment.Name = "Txt_payment"
        '
        'cb_creditCardP
        '
        resources.ApplyResources(Me.cb_creditCardP, "cb_creditCardP")
        Me.cb_creditCardP.BackColor = System.Drawing.Color.White
        Me.cb_creditCardP.FlatAppearance.BorderSize = 0
        Me.cb_creditCardP.Name = "cb_creditCardP"
        Me.cb_creditCardP.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'cb_multi
        '
        resources.ApplyResources(Me.cb_multi, "cb_multi")
        Me.cb_multi.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cb_multi.Name = "cb_multi"
        Me.cb_multi.UseVisualStyleBackColor = False
        '
        'CB_Premuims
        '
        resources.ApplyResources(Me.CB_Premuims, "CB_Premuims")
        Me.CB_Premuims.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CB_Premuims.Name = "CB_Premuims"
        Me.CB_Premuims.UseVisualStyleBackColor = False
        '
        'CB_PayPoint
        '
        resources.ApplyResources(Me.CB_PayPoint, "CB_PayPoint")
        Me.CB_PayPoint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CB_PayPoint.Name = "CB_PayPoint"
        Me.CB_PayPoint.UseVisualStyleBackColor = False
        '
        'lblValueInCurrence
        '
        resources.ApplyResources(Me.lblValueInCurrence, "lblValueInCurrence")
        Me.lblValueInCurrence.Name = "lblValueInCurrence"
        '
        'lbl_Equal
        '
        resources.ApplyResources(Me.lbl_Equal, "lbl_Equal")
        Me.lbl_Equal.Name = "lbl_Equal"
        '
        'lblPointValue
        '
        resources.ApplyResources(Me.lblPointValue, "lblPointValue")
        Me.lblPointValue.Name = "lblPointValue"
        '
        'lbl_CteditPoints
        '
        resources.ApplyResources(Me.lbl_CteditPoints, "lbl_CteditPoints")
        Me.lbl_CteditPoints.Name = "lbl_CteditPoints"
        '
        'txtCustomerCard
        '
        resources.ApplyResources(Me.txtCustomerCard, "txtCustomerCard")
        Me.txtCustomerCard.BackColor = System.Drawing.Color.White
        Me.txtCustomerCard.ForeColor = System.Drawing.Color.Black
        Me.txtCustomerCard.Name = "txtCustomerCard"
        '
        'lbl_CustCards
        '
        resources.ApplyResources(Me.lbl_CustCards, "lbl_CustCards")
        Me.lbl_CustCards.Name = "lbl_CustCards"
        '
        'cmbcreditCardType
        '
        resources.ApplyResources(Me.cmbcreditCardType, "cmbcreditCardType")
        Me.cmbcreditCardType.FormattingEnabled = True
        Me.cmbcreditCardType.Name = "cmbcreditCardType"
        '
        'CB_PaymentWay
        '
        resources.ApplyResources(Me.CB_PaymentWay, "CB_PaymentWay")
        Me.CB_PaymentWay.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CB_PaymentWay.FlatAppearance.BorderSize = 0
        Me.CB_PaymentWay.Name = "CB_PaymentWay"
        Me.CB_PaymentWay.UseVisualStyleBackColor = False
        '
        'btn_Currency
        '
        resources.ApplyResources(Me.btn_Currency, "btn_Currency")
        Me.btn_Currency.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_Currency.Name = "btn_Currency"
        Me.btn_Currency.UseVisualStyleBackColor = False
        '
        'CB_GiftVoucher
        '
        resources.ApplyResources(Me.CB_GiftVoucher, "CB_GiftVoucher")
        Me.CB_GiftVoucher.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CB_GiftVoucher.Name = "CB_GiftVoucher"
        Me.CB_GiftVoucher.UseVisualStyleBackColor = False
        '
        'CB_Cheque
        '
        resources.ApplyResources(Me.CB_Cheque, "CB_Cheque")
        Me.CB_Cheque.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CB_Cheque.Name = "CB_Cheque"
        Me.CB_Cheque.UseVisualStyleBackColor = False
        '
        'CB_Credit
        '
        resources.ApplyResources(Me.CB_Credit, "CB_Credit")
        Me.CB_Credit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CB_Credit.Name = "CB_Credit"
        Me.CB_Credit.UseVisualStyleBackColor = False
        '
        'CB_TaxFree
        '
        resources.ApplyResources(Me.CB_TaxFree, "CB_TaxFree")
        Me.CB_TaxFree.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CB_TaxFree.Name = "CB_TaxFree"
        Me.CB_TaxFree.UseVisualStyleBackColor = False
        '
        'cbMaster
        '
        resources.ApplyResources(Me.cbMaster, "cbMaster")
        Me.cbMaster.Name = "cbMaster"
        Me.cbMaster.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCheque, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tbChequeNo, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTaxFree, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGiftCard, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbGiftNumber, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.gvGift, 1, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.tbTaxFree)
        Me.Panel2.Controls.Add(Me.btnTaxFreeImage)
        Me.Panel2.Name = "Panel2"
        '
        'tbTaxFree
        '
        resources.ApplyResources(Me.tbTaxFree, "tbTaxFree")
        Me.tbTaxFree.Name = "tbTaxFree"
        '
        'btnTaxFreeImage
        '
        resources.ApplyResources(Me.btnTaxFreeImage, "btnTaxFreeImage")
        Me.btnTaxFreeImage.Name = "btnTaxFreeImage"
        Me.btnTaxFreeImage.UseVisualStyleBackColor = True
        '
        'lblCheque
        '
        resources.ApplyResources(Me.lblCheque, "lblCheque")
        Me.lblCheque.Name = "lblCheque"
        '
        'tbChequeNo
        '
        resources.ApplyResources(Me.tbChequeNo, "tbChequeNo")
        Me.tbChequeNo.Name = "tbChequeNo"
        '
        'lblTaxFree
        '
        resources.ApplyResources(Me.lblTaxFree, "lblTaxFree")
        Me.lblTaxFree.Name = "lblTaxFree"
        '
        'lblGiftCard
        '
        resources.ApplyResources(Me.lblGiftCard, "lblGiftCard")
        Me.lblGiftCard.Name = "lblGiftCard"
        '
        'tbGiftNumber
        '
        resources.ApplyResources(Me.tbGiftNumber, "tbGiftNumber")
        Me.tbGiftNumber.Name = "tbGiftNumber"
        '
        'gvGift
        '
        resources.ApplyResources(Me.gvGift, "gvGift")
        Me.gvGift.AllowUserToAddRows = False
        Me.gvGift.AllowUserToDeleteRows = False
        Me.gvGift.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvGift.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllHeaders
        Me.gvGift.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvGift.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gvGift.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvGift.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Owner, Me.Col_CurrentValue1, Me.Col_Expiry})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvGift.DefaultCellStyle = DataGridViewCellStyle2
        Me.gvGift.Name = "gvGift"
        Me.gvGift.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvGift.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        '
        'Col_Owner
        '
        Me.Col_Owner.DataPropertyName = "Owner"
        resources.ApplyResources(Me.Col_Owner, "Col_Owner")
        Me.Col_Owner.Name = "Col_Owner"
        Me.Col_Owner.ReadOnly = True
        '
        'Col_CurrentValue1
        '
        Me.Col_CurrentValue1.DataPropertyName = "CurrentValue"
        resources.ApplyResources(Me.Col_CurrentValue1, "Col_CurrentValue1")
        Me.Col_CurrentValue1.Name = "Col_CurrentValue1"
        Me.Col_CurrentValue1.ReadOnly = True
        '
        'Col_Expiry
        '
        Me.Col_Expiry.DataPropertyName = "ExpDate"
        resources.ApplyResources(Me.Col_Expiry, "Col_Expiry")
        Me.Col_Expiry.Name = "Col_Expiry"
        Me.Col_Expiry.ReadOnly = True
        '
        'BtnCash
        '
        resources.ApplyResources(Me.BtnCash, "BtnCash")
        Me.BtnCash.Name = "BtnCash"
        Me.BtnCash.UseVisualStyleBackColor = True
        '
        'btnDone
        '
        resources.ApplyResources(Me.btnDone, "btnDone")
        Me.btnDone.BackColor = System.Drawing.Color.White
        Me.btnDone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDone.Name = "btnDone"
        Me.btnDone.UseVisualStyleBackColor = False
        '
        'RB_Table
        '
        resources.ApplyResources(Me.RB_Table, "RB_Table")
        Me.RB_Table.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RB_Table.Name = "RB_Table"
        Me.RB_Table.UseVisualStyleBackColor = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btn_PayBack
        '
        resources.ApplyResources(Me.btn_PayBack, "btn_PayBack")
        Me.btn_PayBack.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_PayBack.Name = "btn_PayBack"
        Me.btn_PayBack.UseVisualStyleBackColor = False
        '
        'Button10
        '
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.BackColor = System.Drawing.Color.White
        Me.Button10.ForeColor = System.Drawing.Color.Green
        Me.Button10.Name = "Button10"
        Me.Button10.TabStop = False
        Me.Button10.UseVisualStyleBackColor = False
        '
        'ok
        '
        resources.ApplyResources(Me.ok, "ok")
        Me.ok.BackColor = System.Drawing.Color.White
        Me.ok.ForeColor = System.Drawing.Color.Green
        Me.ok.Name = "ok"
        '
        'button0
        '
        resources.ApplyResources(Me.button0, "button0")
        Me.button0.BackColor = System.Drawing.Color.White
        Me.button0.ForeColor = System.Drawing.Color.Green
        Me.button0.Name = "button0"
        Me.button0.TabStop = False
        Me.button0.UseVisualStyleBackColor = False
        '
        'buttonc
        '
        resources.ApplyResources(Me.buttonc, "buttonc")
        Me.buttonc.BackColor = System.Drawing.Color.White
        Me.buttonc.ForeColor = System.Drawing.Color.Red
        Me.buttonc.Name = "buttonc"
        Me.buttonc.TabStop = False
        Me.buttonc.UseVisualStyleBackColor = False
        '
        'button7
        '
        resources.ApplyResources(Me.button7, "button7")
        Me.button7.BackColor = System.Drawing.Color.White
        Me.button7.ForeColor = System.Drawing.Color.Green
        Me.button7.Name = "button7"
        Me.button7.TabStop = False
        Me.button7.UseVisualStyleBackColor = False
        '
        'button8
        '
        resources.ApplyResources(Me.button8, "button8")
        Me.button8.BackColor = System.Drawing.Color.White
        Me.button8.ForeColor = System.Drawing.Color.Green
        Me.button8.Name = "button8"
        Me.button8.TabStop = False
        Me.button8.UseVisualStyleBackColor = False
        '
        'button9
        '
        resources.ApplyResources(Me.button9, "button9")
        Me.button9.BackColor = System.Drawing.Color.White
        Me.button9.ForeColor = System.Drawing.Color.Green
        Me.button9.Name = "button9"
        Me.button9.TabStop = False
        Me.button9.UseVisualStyleBackColor = False
        '
        'button4
        '
        resources.ApplyResources(Me.button4, "button4")
        Me.button4.BackColor = System.Drawing.Color.White
        Me.button4.ForeColor = System.Drawing.Color.Green
        Me.button4.Name = "button4"
        Me.button4.TabStop = False
        Me.button4.UseVisualStyleBackColor = False
        '
        'button5
        '
        resources.ApplyResources(Me.button5, "button5")
        Me.button5.BackColor = System.Drawing.Color.White
        Me.button5.ForeColor = System.Drawing.Color.Green
        Me.button5.Name = "button5"
        Me.button5.TabStop = False
        Me.button5.UseVisualStyleBackColor = False
        '
        'button6
        '
        resources.ApplyResources(Me.button6, "button6")
        Me.button6.BackColor = System.Drawing.Color.White
        Me.button6.ForeColor = System.Drawing.Color.Green
        Me.button6.Name = "button6"
        Me.button6.TabStop = False
        Me.button6.UseVisualStyleBackColor = False
        '
        'button3
        '
        resources.ApplyResources(Me.button3, "button3")
        Me.button3.BackColor = System.Drawing.Color.White
        Me.button3.ForeColor = System.Drawing.Color.Green
        Me.button3.Name = "button3"
        Me.button3.TabStop = False
        Me.button3.UseVisualStyleBackColor = False
        '
        'button2
        '
        resources.ApplyResources(Me.button2, "button2")
        Me.button2.BackColor = System.Drawing.Color.White
        Me.button2.ForeColor = System.Drawing.Color.Green
        Me.button2.Name = "button2"
        Me.button2.TabStop = False
        Me.button2.UseVisualStyleBackColor = False
        '
        'button1
        '
        resources.ApplyResources(Me.button1, "button1")
        Me.button1.BackColor = System.Drawing.Color.White
        Me.button1.ForeColor = System.Drawing.Color.Green
        Me.button1.Name = "button1"
        Me.button1.TabStop = False
        Me.button1.UseVisualStyleBackColor = False
        '
        'cmdCustomer
        '
        resources.ApplyResources(Me.cmdCustomer, "cmdCustomer")
        Me.cmdCustomer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmdCustomer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmdCustomer.FormattingEnabled = True
        Me.cmdCustomer.Name = "cmdCustomer"
        '
        'btn_Wasted
        '
        resources.ApplyResources(Me.btn_Wasted, "btn_Wasted")
        Me.btn_Wasted.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_Wasted.Name = "btn_Wasted"
        Me.btn_Wasted.UseVisualStyleBackColor = False
        '
        'btn_Sample
        '
        resources.ApplyResources(Me.btn_Sample, "btn_Sample")
        Me.btn_Sample.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_Sample.Name = "btn_Sample"
        Me.btn_Sample.UseVisualStyleBackColor = False
        '
        'btn_StaffMeals
        '
        resources.ApplyResources(Me.btn_StaffMeals, "btn_StaffMeals")
        Me.btn_StaffMeals.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_StaffMeals.Name = "btn_StaffMeals"
        Me.btn_StaffMeals.UseVisualStyleBackColor = False
        '
        'btn_ReturnsProduct
        '
        resources.ApplyResources(Me.btn_ReturnsProduct, "btn_ReturnsProduct")
        Me.btn_ReturnsProduct.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_ReturnsProduct.Name = "btn_ReturnsProduct"
        Me.btn_ReturnsProduct.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanel1
        '
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_PayBack)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_StaffMeals)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_ReturnsProduct)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Wasted)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Sample)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'txtLogoPath
        '
        resources.ApplyResources(Me.txtLogoPath, "txtLogoPath")
        Me.txtLogoPath.Name = "txtLogoPath"
        '
        'RB_Takeaway
        '
        resources.ApplyResources(Me.RB_Takeaway, "RB_Takeaway")
        Me.RB_Takeaway.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RB_Takeaway.FlatAppearance.BorderSize = 0
        Me.RB_Takeaway.Name = "RB_Takeaway"
        Me.RB_Takeaway.UseVisualStyleBackColor = False
        '
        'RB_Delivery
        '
        resources.ApplyResources(Me.RB_Delivery, "RB_Delivery")
        Me.RB_Delivery.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RB_Delivery.Name = "RB_Delivery"
        Me.RB_Delivery.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.RB_EBT)
        Me.GroupBox1.Controls.Add(Me.RB_Delivery)
        Me.GroupBox1.Controls.Add(Me.RB_DeleviryPend)
        Me.GroupBox1.Controls.Add(Me.RB_Order)
        Me.GroupBox1.Controls.Add(Me.CB_PrintA4)
        Me.GroupBox1.Controls.Add(Me.txtLogoPath)
        Me.GroupBox1.Controls.Add(Me.RB_Takeaway)
        Me.GroupBox1.Controls.Add(Me.RB_Table)
        Me.GroupBox1.Controls.Add(Me.RB_Delivery2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'RB_EBT
        '
        resources.ApplyResources(Me.RB_EBT, "RB_EBT")
        Me.RB_EBT.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RB_EBT.Name = "RB_EBT"
        Me.RB_EBT.UseVisualStyleBackColor = False
        '
        'RB_DeleviryPend
        '
        resources.ApplyResources(Me.RB_DeleviryPend, "RB_DeleviryPend")
        Me.RB_DeleviryPend.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RB_DeleviryPend.Name = "RB_DeleviryPend"
        Me.RB_DeleviryPend.UseVisualStyleBackColor = False
        '
        'RB_Order
        '
        resources.ApplyResources(Me.RB_Order, "RB_Order")
        Me.RB_Order.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.RB_Order.Name = "RB_Order"
        Me.RB_Order.UseVisualStyleBackColor = False
        '
        'CB_PrintA4
        '
        resources.ApplyResources(Me.CB_PrintA4, "CB_PrintA4")
        Me.CB_PrintA4.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CB_PrintA4.Name = "CB_PrintA4"
        Me.CB_PrintA4.UseVisualStyleBackColor = False
        '
        'RB_Delivery2
        '
        resources.ApplyResources(Me.RB_Delivery2, "RB_Delivery2")
        Me.RB_Delivery2.Name = "RB_Delivery2"
        Me.RB_Delivery2.UseVisualStyleBackColor = True
        '
        'imgCompay
        '
        resources.ApplyResources(Me.imgCompay, "imgCompay")
        Me.imgCompay.Name = "imgCompay"
        Me.imgCompay.TabStop = False
        Me.imgCompay.Tag = "Delivery"
        '
        'cmbDriver
        '
        resources.ApplyResources(Me.cmbDriver, "cmbDriver")
        Me.cmbDriver.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbDriver.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDriver.FormattingEnabled = True
        Me.cmbDriver.Name = "cmbDriver"
        '
        'lbl_Driver
        '
        resources.ApplyResources(Me.lbl_Driver, "lbl_Driver")
        Me.lbl_Driver.Name = "lbl_Driver"
        '
        'lbl_Swipe
        '
        resources.ApplyResources(Me.lbl_Swipe, "lbl_Swipe")
        Me.lbl_Swipe.ForeColor = System.Drawing.Color.Red
        Me.lbl_Swipe.Name = "lbl_Swipe"
        '
        'mtbDriver
        '
        resources.ApplyResources(Me.mtbDriver, "mtbDriver")
        Me.mtbDriver.Cursor = System.Windows.Forms.Cursors.Default
        Me.mtbDriver.Name = "mtbDriver"
        Me.mtbDriver.ValidatingType = GetType(Date)
        '
        'dtpDriver
        '
        resources.ApplyResources(Me.dtpDriver, "dtpDriver")
        Me.dtpDriver.Checked = False
        Me.dtpDriver.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtpDriver.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDriver.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpDriver.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpDriver.Name = "dtpDriver"
        '
        'btn_DelaySplash
        '
        resources.ApplyResources(Me.btn_DelaySplash, "btn_DelaySplash")
        Me.btn_DelaySplash.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_DelaySplash.Name = "btn_DelaySplash"
        Me.btn_DelaySplash.UseVisualStyleBackColor = False
        '
        'lbl_CustomerName
        '
        resources.ApplyResources(Me.lbl_CustomerName, "lbl_CustomerName")
        Me.lbl_CustomerName.Name = "lbl_CustomerName"
        '
        'TimerDelay
        '
        '
        'TimerCards
        '
        '
        'lbl_PlzWait
        '
        resources.ApplyResources(Me.lbl_PlzWait, "lbl_PlzWait")
        Me.lbl_PlzWait.ForeColor = System.Drawing.Color.Green
        Me.lbl_PlzWait.Name = "lbl_PlzWait"
        Me.lbl_PlzWait.UseWaitCursor = True
        '
        'frmPayment2
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.lbl_PlzWait)
        Me.Controls.Add(Me.lbl_CustomerName)
        Me.Controls.Add(Me.btn_DelaySplash)
        Me.Controls.Add(Me.lbl_Swipe)
        Me.Controls.Add(Me.cmbDriver)
        Me.Controls.Add(Me.lbl_Driver)
        Me.Controls.Add(Me.cmdCustomer)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.button0)
        Me.Controls.Add(Me.buttonc)
        Me.Controls.Add(Me.button7)
        Me.Controls.Add(Me.button8)
        Me.Controls.Add(Me.button9)
        Me.Controls.Add(Me.button4)
        Me.Controls.Add(Me.button5)
        Me.Controls.Add(Me.button6)
        Me.Controls.Add(Me.button3)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.imgCompay)
        Me.Controls.Add(Me.mtbDriver)
        Me.Controls.Add(Me.dtpDriver)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPayment2"
        Me.Opacity = 0.99R
        Me.TransparencyKey = System.Drawing.Color.DarkRed
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.gvGift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.imgCompay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents components As System.ComponentModel.Container
    Friend WithEvents lbl_Change As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbl_TotalNew As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CB_PaymentWay As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Currency As System.Windows.Forms.CheckBox
    Friend WithEvents CB_GiftVoucher As System.Windows.Forms.CheckBox
    Friend WithEvents CB_Cheque As System.Windows.Forms.CheckBox
    Friend WithEvents CB_Credit As System.Windows.Forms.CheckBox
    Friend WithEvents CB_TaxFree As System.Windows.Forms.CheckBox
    Friend WithEvents cbMaster As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tbTaxFree As System.Windows.Forms.TextBox
    Friend WithEvents btnTaxFreeImage As System.Windows.Forms.Button
    Friend WithEvents lblCheque As System.Windows.Forms.Label
    Friend WithEvents tbChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxFree As System.Windows.Forms.Label
    Friend WithEvents lblGiftCard As System.Windows.Forms.Label
    Friend WithEvents tbGiftNumber As System.Windows.Forms.TextBox
    Friend WithEvents gvGift As System.Windows.Forms.DataGridView
    Friend WithEvents BtnCash As System.Windows.Forms.Button
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_PayBack As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents button0 As System.Windows.Forms.Button
    Friend WithEvents buttonc As System.Windows.Forms.Button
    Friend WithEvents button7 As System.Windows.Forms.Button
    Friend WithEvents button8 As System.Windows.Forms.Button
    Friend WithEvents button9 As System.Windows.Forms.Button
    Friend WithEvents button4 As System.Windows.Forms.Button
    Friend WithEvents button5 As System.Windows.Forms.Button
    Friend WithEvents button6 As System.Windows.Forms.Button
    Friend WithEvents button3 As System.Windows.Forms.Button
    Friend WithEvents button2 As System.Windows.Forms.Button
    Friend WithEvents button1 As System.Windows.Forms.Button
    Friend WithEvents cmdCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents btn_Wasted As System.Windows.Forms.Button
    Friend WithEvents btn_Sample As System.Windows.Forms.Button
    Friend WithEvents btn_StaffMeals As System.Windows.Forms.Button
    Friend WithEvents btn_ReturnsProduct As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtLogoPath As System.Windows.Forms.TextBox
    Friend WithEvents RB_Takeaway As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Delivery As System.Windows.Forms.RadioButton
    Friend WithEvents imgCompay As System.Windows.Forms.PictureBox
End Class
