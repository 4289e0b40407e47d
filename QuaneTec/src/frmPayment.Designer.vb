<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayment
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPayment))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblChange = New System.Windows.Forms.Label()
        Me.Change = New System.Windows.Forms.Label()
        Me.Total = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCurrency = New System.Windows.Forms.CheckBox()
        Me.cbGiftVoucher = New System.Windows.Forms.CheckBox()
        Me.cbCheque = New System.Windows.Forms.CheckBox()
        Me.cbCredit = New System.Windows.Forms.CheckBox()
        Me.cbTaxFree = New System.Windows.Forms.CheckBox()
        Me.cbMaster = New System.Windows.Forms.CheckBox()
        Me.cbVISA = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.gvGift = New System.Windows.Forms.DataGridView()
        Me.Owner = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Expiry = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tbTaxFree = New System.Windows.Forms.TextBox()
        Me.btnTaxFreeImage = New System.Windows.Forms.Button()
        Me.lblCheque = New System.Windows.Forms.Label()
        Me.tbChequeNo = New System.Windows.Forms.TextBox()
        Me.lblTaxFree = New System.Windows.Forms.Label()
        Me.lblGiftCard = New System.Windows.Forms.Label()
        Me.tbGiftNumber = New System.Windows.Forms.TextBox()
        Me.BtnCash = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdbTable = New System.Windows.Forms.RadioButton()
        Me.rdbDelivery = New System.Windows.Forms.RadioButton()
        Me.rdbTakeaway = New System.Windows.Forms.RadioButton()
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
        Me.btnWasted = New System.Windows.Forms.Button()
        Me.btnSample = New System.Windows.Forms.Button()
        Me.btnStaffMeals = New System.Windows.Forms.Button()
        Me.btnReturnsProduct = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.imgCompay = New System.Windows.Forms.PictureBox()
        Me.txtLogoPath = New System.Windows.Forms.TextBox()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.gvGift, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.imgCompay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblChange
        '
        resources.ApplyResources(Me.lblChange, "lblChange")
        Me.lblChange.ForeColor = System.Drawing.Color.Ivory
        Me.lblChange.Name = "lblChange"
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
        Me.Panel3.Controls.Add(Me.lblChange)
        Me.Panel3.Controls.Add(Me.Change)
        Me.Panel3.Controls.Add(Me.lblTotal)
        Me.Panel3.Controls.Add(Me.Total)
        Me.Panel3.Name = "Panel3"
        '
        'lblTotal
        '
        resources.ApplyResources(Me.lblTotal, "lblTotal")
        Me.lblTotal.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblTotal.Name = "lblTotal"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.btnCurrency)
        Me.Panel1.Controls.Add(Me.cbGiftVoucher)
        Me.Panel1.Controls.Add(Me.cbCheque)
        Me.Panel1.Controls.Add(Me.cbCredit)
        Me.Panel1.Controls.Add(Me.cbTaxFree)
        Me.Panel1.Controls.Add(Me.cbMaster)
        Me.Panel1.Controls.Add(Me.cbVISA)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Controls.Add(Me.BtnCash)
        Me.Panel1.Name = "Panel1"
        '
        'btnCurrency
        '
        resources.ApplyResources(Me.btnCurrency, "btnCurrency")
        Me.btnCurrency.Name = "btnCurrency"
        Me.btnCurrency.UseVisualStyleBackColor = True
        '
        'cbGiftVoucher
        '
        resources.ApplyResources(Me.cbGiftVoucher, "cbGiftVoucher")
        Me.cbGiftVoucher.Name = "cbGiftVoucher"
        Me.cbGiftVoucher.UseVisualStyleBackColor = True
        '
        'cbCheque
        '
        resources.ApplyResources(Me.cbCheque, "cbCheque")
        Me.cbCheque.Name = "cbCheque"
        Me.cbCheque.UseVisualStyleBackColor = True
        '
        'cbCredit
        '
        resources.ApplyResources(Me.cbCredit, "cbCredit")
        Me.cbCredit.Name = "cbCredit"
        Me.cbCredit.UseVisualStyleBackColor = True
        '
        'cbTaxFree
        '
        resources.ApplyResources(Me.cbTaxFree, "cbTaxFree")
        Me.cbTaxFree.Name = "cbTaxFree"
        Me.cbTaxFree.UseVisualStyleBackColor = True
        '
        'cbMaster
        '
        resources.ApplyResources(Me.cbMaster, "cbMaster")
        Me.cbMaster.Name = "cbMaster"
        Me.cbMaster.UseVisualStyleBackColor = True
        '
        'cbVISA
        '
        resources.ApplyResources(Me.cbVISA, "cbVISA")
        Me.cbVISA.Name = "cbVISA"
        Me.cbVISA.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.gvGift, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCheque, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tbChequeNo, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTaxFree, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGiftCard, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbGiftNumber, 1, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'gvGift
        '
        resources.ApplyResources(Me.gvGift, "gvGift")
        Me.gvGift.AllowUserToAddRows = False
        Me.gvGift.AllowUserToDeleteRows = False
        Me.gvGift.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvGift.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllHeaders
        Me.gvGift.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvGift.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gvGift.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvGift.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Owner, Me.Value, Me.Expiry})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvGift.DefaultCellStyle = DataGridViewCellStyle5
        Me.gvGift.Name = "gvGift"
        Me.gvGift.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvGift.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        '
        'Owner
        '
        Me.Owner.DataPropertyName = "Owner"
        resources.ApplyResources(Me.Owner, "Owner")
        Me.Owner.Name = "Owner"
        Me.Owner.ReadOnly = True
        '
        'Value
        '
        Me.Value.DataPropertyName = "CurrentValue"
        resources.ApplyResources(Me.Value, "Value")
        Me.Value.Name = "Value"
        Me.Value.ReadOnly = True
        '
        'Expiry
        '
        Me.Expiry.DataPropertyName = "ExpDate"
        resources.ApplyResources(Me.Expiry, "Expiry")
        Me.Expiry.Name = "Expiry"
        Me.Expiry.ReadOnly = True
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
        'BtnCash
        '
        resources.ApplyResources(Me.BtnCash, "BtnCash")
        Me.BtnCash.Name = "BtnCash"
        Me.BtnCash.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btnBack
        '
        resources.ApplyResources(Me.btnBack, "btnBack")
        Me.btnBack.Name = "btnBack"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.rdbTable)
        Me.GroupBox1.Controls.Add(Me.rdbDelivery)
        Me.GroupBox1.Controls.Add(Me.rdbTakeaway)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'rdbTable
        '
        resources.ApplyResources(Me.rdbTable, "rdbTable")
        Me.rdbTable.Name = "rdbTable"
        Me.rdbTable.UseVisualStyleBackColor = True
        '
        'rdbDelivery
        '
        resources.ApplyResources(Me.rdbDelivery, "rdbDelivery")
        Me.rdbDelivery.Name = "rdbDelivery"
        Me.rdbDelivery.UseVisualStyleBackColor = True
        '
        'rdbTakeaway
        '
        resources.ApplyResources(Me.rdbTakeaway, "rdbTakeaway")
        Me.rdbTakeaway.Checked = True
        Me.rdbTakeaway.Name = "rdbTakeaway"
        Me.rdbTakeaway.TabStop = True
        Me.rdbTakeaway.UseVisualStyleBackColor = True
        '
        'Button10
        '
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.BackColor = System.Drawing.Color.White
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
        Me.button7.Name = "button7"
        Me.button7.TabStop = False
        Me.button7.UseVisualStyleBackColor = False
        '
        'button8
        '
        resources.ApplyResources(Me.button8, "button8")
        Me.button8.BackColor = System.Drawing.Color.White
        Me.button8.Name = "button8"
        Me.button8.TabStop = False
        Me.button8.UseVisualStyleBackColor = False
        '
        'button9
        '
        resources.ApplyResources(Me.button9, "button9")
        Me.button9.BackColor = System.Drawing.Color.White
        Me.button9.Name = "button9"
        Me.button9.TabStop = False
        Me.button9.UseVisualStyleBackColor = False
        '
        'button4
        '
        resources.ApplyResources(Me.button4, "button4")
        Me.button4.BackColor = System.Drawing.Color.White
        Me.button4.Name = "button4"
        Me.button4.TabStop = False
        Me.button4.UseVisualStyleBackColor = False
        '
        'button5
        '
        resources.ApplyResources(Me.button5, "button5")
        Me.button5.BackColor = System.Drawing.Color.White
        Me.button5.Name = "button5"
        Me.button5.TabStop = False
        Me.button5.UseVisualStyleBackColor = False
        '
        'button6
        '
        resources.ApplyResources(Me.button6, "button6")
        Me.button6.BackColor = System.Drawing.Color.White
        Me.button6.Name = "button6"
        Me.button6.TabStop = False
        Me.button6.UseVisualStyleBackColor = False
        '
        'button3
        '
        resources.ApplyResources(Me.button3, "button3")
        Me.button3.BackColor = System.Drawing.Color.White
        Me.button3.Name = "button3"
        Me.button3.TabStop = False
        Me.button3.UseVisualStyleBackColor = False
        '
        'button2
        '
        resources.ApplyResources(Me.button2, "button2")
        Me.button2.BackColor = System.Drawing.Color.White
        Me.button2.Name = "button2"
        Me.button2.TabStop = False
        Me.button2.UseVisualStyleBackColor = False
        '
        'button1
        '
        resources.ApplyResources(Me.button1, "button1")
        Me.button1.BackColor = System.Drawing.Color.White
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
        'btnWasted
        '
        resources.ApplyResources(Me.btnWasted, "btnWasted")
        Me.btnWasted.Name = "btnWasted"
        Me.btnWasted.UseVisualStyleBackColor = True
        '
        'btnSample
        '
        resources.ApplyResources(Me.btnSample, "btnSample")
        Me.btnSample.Name = "btnSample"
        Me.btnSample.UseVisualStyleBackColor = True
        '
        'btnStaffMeals
        '
        resources.ApplyResources(Me.btnStaffMeals, "btnStaffMeals")
        Me.btnStaffMeals.Name = "btnStaffMeals"
        Me.btnStaffMeals.UseVisualStyleBackColor = True
        '
        'btnReturnsProduct
        '
        resources.ApplyResources(Me.btnReturnsProduct, "btnReturnsProduct")
        Me.btnReturnsProduct.Name = "btnReturnsProduct"
        Me.btnReturnsProduct.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Controls.Add(Me.btnBack)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnStaffMeals)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnReturnsProduct)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnWasted)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSample)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'btnDone
        '
        resources.ApplyResources(Me.btnDone, "btnDone")
        Me.btnDone.BackColor = System.Drawing.Color.White
        Me.btnDone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDone.Name = "btnDone"
        Me.btnDone.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'imgCompay
        '
        resources.ApplyResources(Me.imgCompay, "imgCompay")
        Me.imgCompay.Name = "imgCompay"
        Me.imgCompay.TabStop = False
        '
        'txtLogoPath
        '
        resources.ApplyResources(Me.txtLogoPath, "txtLogoPath")
        Me.txtLogoPath.Name = "txtLogoPath"
        '
        'frmPayment
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtLogoPath)
        Me.Controls.Add(Me.imgCompay)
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
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPayment"
        Me.TopMost = True
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.gvGift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.imgCompay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblChange As System.Windows.Forms.Label
    Friend WithEvents Change As System.Windows.Forms.Label
    Friend WithEvents Total As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents BtnCash As System.Windows.Forms.Button
    Public WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents lblTaxFree As System.Windows.Forms.Label
    Friend WithEvents tbTaxFree As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbDelivery As System.Windows.Forms.RadioButton
    Friend WithEvents rdbTakeaway As System.Windows.Forms.RadioButton
    Friend WithEvents lblGiftCard As System.Windows.Forms.Label
    Friend WithEvents tbGiftNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Private WithEvents Button10 As System.Windows.Forms.Button
    Private WithEvents ok As System.Windows.Forms.TextBox
    Private WithEvents button0 As System.Windows.Forms.Button
    Private WithEvents buttonc As System.Windows.Forms.Button
    Private WithEvents button7 As System.Windows.Forms.Button
    Private WithEvents button8 As System.Windows.Forms.Button
    Private WithEvents button9 As System.Windows.Forms.Button
    Private WithEvents button4 As System.Windows.Forms.Button
    Private WithEvents button5 As System.Windows.Forms.Button
    Private WithEvents button6 As System.Windows.Forms.Button
    Private WithEvents button3 As System.Windows.Forms.Button
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents btnTaxFreeImage As System.Windows.Forms.Button
    Friend WithEvents lblCheque As System.Windows.Forms.Label
    Friend WithEvents tbChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cbVISA As System.Windows.Forms.CheckBox
    Friend WithEvents cbMaster As System.Windows.Forms.CheckBox
    Friend WithEvents cbCredit As System.Windows.Forms.CheckBox
    Friend WithEvents cbTaxFree As System.Windows.Forms.CheckBox
    Friend WithEvents cbCheque As System.Windows.Forms.CheckBox
    Friend WithEvents cbGiftVoucher As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents rdbTable As System.Windows.Forms.RadioButton
    Friend WithEvents btnWasted As System.Windows.Forms.Button
    Friend WithEvents btnSample As System.Windows.Forms.Button
    Friend WithEvents btnStaffMeals As System.Windows.Forms.Button
    Friend WithEvents btnReturnsProduct As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnCurrency As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents imgCompay As System.Windows.Forms.PictureBox
    Friend WithEvents txtLogoPath As System.Windows.Forms.TextBox
    Friend WithEvents gvGift As System.Windows.Forms.DataGridView
    Friend WithEvents Owner As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Expiry As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
