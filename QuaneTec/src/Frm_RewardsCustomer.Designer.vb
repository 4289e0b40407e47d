<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_RewardsCustomer
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridGift = New System.Windows.Forms.DataGridView()
        Me.Col_GiftBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CreateDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PGiftValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CurrentValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGvCust_Gift = New System.Windows.Forms.DataGridView()
        Me.Col_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_GridDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_GiftValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TotalValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_CustCard = New System.Windows.Forms.Label()
        Me.tbPointCardAsVisaNumber = New System.Windows.Forms.TextBox()
        Me.lblPointValue = New System.Windows.Forms.Label()
        Me.lbl_PointBalance = New System.Windows.Forms.Label()
        Me.lbl_PointCount1 = New System.Windows.Forms.Label()
        Me.Btn_PointCardAsVisaNumber = New System.Windows.Forms.Button()
        Me.lbl_CustName = New System.Windows.Forms.Label()
        Me.txt_CustName = New System.Windows.Forms.TextBox()
        Me.lblValueInCurrence = New System.Windows.Forms.Label()
        Me.cmbTypePrice = New System.Windows.Forms.ComboBox()
        Me.lbl_CustSalePrice = New System.Windows.Forms.Label()
        Me.Cust_TotalInv = New System.Windows.Forms.Label()
        CType(Me.DataGridGift, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGvCust_Gift, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridGift
        '
        Me.DataGridGift.AllowUserToAddRows = False
        Me.DataGridGift.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridGift.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridGift.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridGift.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_GiftBarcode, Me.Col_CreateDate, Me.Col_PGiftValue, Me.Col_CurrentValue})
        Me.DataGridGift.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DataGridGift.Location = New System.Drawing.Point(63, 47)
        Me.DataGridGift.MultiSelect = False
        Me.DataGridGift.Name = "DataGridGift"
        Me.DataGridGift.ReadOnly = True
        Me.DataGridGift.RowHeadersVisible = False
        Me.DataGridGift.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridGift.Size = New System.Drawing.Size(314, 115)
        Me.DataGridGift.TabIndex = 136
        Me.DataGridGift.Visible = False
        '
        'Col_GiftBarcode
        '
        Me.Col_GiftBarcode.DataPropertyName = "Gift_Barcode"
        Me.Col_GiftBarcode.HeaderText = "الكود"
        Me.Col_GiftBarcode.Name = "Col_GiftBarcode"
        Me.Col_GiftBarcode.ReadOnly = True
        Me.Col_GiftBarcode.ToolTipText = My.Resources.ArResources.PrintByCat
        '
        'Col_CreateDate
        '
        Me.Col_CreateDate.DataPropertyName = "Create_Date"
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Col_CreateDate.DefaultCellStyle = DataGridViewCellStyle1
        Me.Col_CreateDate.HeaderText = "التاريخ"
        Me.Col_CreateDate.Name = "Col_CreateDate"
        Me.Col_CreateDate.ReadOnly = True
        Me.Col_CreateDate.ToolTipText = My.Resources.ArResources.PrintByCat
        '
        'Col_PGiftValue
        '
        Me.Col_PGiftValue.DataPropertyName = "Gift_Value"
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Col_PGiftValue.DefaultCellStyle = DataGridViewCellStyle2
        Me.Col_PGiftValue.HeaderText = "القيمة"
        Me.Col_PGiftValue.Name = "Col_PGiftValue"
        Me.Col_PGiftValue.ReadOnly = True
        Me.Col_PGiftValue.ToolTipText = My.Resources.ArResources.PrintByCat
        '
        'Col_CurrentValue
        '
        Me.Col_CurrentValue.DataPropertyName = "CurrentValue"
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Col_CurrentValue.DefaultCellStyle = DataGridViewCellStyle3
        Me.Col_CurrentValue.HeaderText = "القيمة الحالية"
        Me.Col_CurrentValue.Name = "Col_CurrentValue"
        Me.Col_CurrentValue.ReadOnly = True
        Me.Col_CurrentValue.ToolTipText = My.Resources.ArResources.PrintByCat
        '
        'DGvCust_Gift
        '
        Me.DGvCust_Gift.AllowUserToAddRows = False
        Me.DGvCust_Gift.AllowUserToDeleteRows = False
        Me.DGvCust_Gift.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DGvCust_Gift.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGvCust_Gift.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGvCust_Gift.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_No, Me.Col_GridDate, Me.Col_GiftValue, Me.Col_TotalValue})
        Me.DGvCust_Gift.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DGvCust_Gift.Location = New System.Drawing.Point(63, 177)
        Me.DGvCust_Gift.MultiSelect = False
        Me.DGvCust_Gift.Name = "DGvCust_Gift"
        Me.DGvCust_Gift.ReadOnly = True
        Me.DGvCust_Gift.RowHeadersVisible = False
        Me.DGvCust_Gift.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGvCust_Gift.Size = New System.Drawing.Size(314, 115)
        Me.DGvCust_Gift.TabIndex = 137
        Me.DGvCust_Gift.Visible = False
        '
        'Col_No
        '
        Me.Col_No.DataPropertyName = "NO"
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Col_No.DefaultCellStyle = DataGridViewCellStyle4
        Me.Col_No.HeaderText = "NO"
        Me.Col_No.Name = "Col_No"
        Me.Col_No.ReadOnly = True
        Me.Col_No.ToolTipText = My.Resources.ArResources.PrintByCat
        Me.Col_No.Width = 80
        '
        'Col_GridDate
        '
        Me.Col_GridDate.DataPropertyName = "Create_Date"
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Col_GridDate.DefaultCellStyle = DataGridViewCellStyle5
        Me.Col_GridDate.HeaderText = "Date"
        Me.Col_GridDate.Name = "Col_GridDate"
        Me.Col_GridDate.ReadOnly = True
        Me.Col_GridDate.ToolTipText = My.Resources.ArResources.PrintByCat
        Me.Col_GridDate.Width = 80
        '
        'Col_GiftValue
        '
        Me.Col_GiftValue.DataPropertyName = "Cust_giftValue"
        DataGridViewCellStyle6.Format = "N3"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Col_GiftValue.DefaultCellStyle = DataGridViewCellStyle6
        Me.Col_GiftValue.HeaderText = "Value"
        Me.Col_GiftValue.Name = "Col_GiftValue"
        Me.Col_GiftValue.ReadOnly = True
        Me.Col_GiftValue.ToolTipText = My.Resources.ArResources.PrintByCat
        Me.Col_GiftValue.Width = 80
        '
        'Col_TotalValue
        '
        Me.Col_TotalValue.DataPropertyName = "Cust_TotalInv"
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Col_TotalValue.DefaultCellStyle = DataGridViewCellStyle7
        Me.Col_TotalValue.HeaderText = "CurrentValue"
        Me.Col_TotalValue.Name = "Col_TotalValue"
        Me.Col_TotalValue.ReadOnly = True
        Me.Col_TotalValue.ToolTipText = My.Resources.ArResources.PrintByCat
        Me.Col_TotalValue.Width = 120
        '
        'lbl_CustCard
        '
        Me.lbl_CustCard.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_CustCard.Location = New System.Drawing.Point(385, 308)
        Me.lbl_CustCard.Name = "lbl_CustCard"
        Me.lbl_CustCard.Size = New System.Drawing.Size(100, 23)
        Me.lbl_CustCard.TabIndex = 1001
        Me.lbl_CustCard.Text = "g"
        Me.lbl_CustCard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPointCardAsVisaNumber
        '
        Me.tbPointCardAsVisaNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPointCardAsVisaNumber.Location = New System.Drawing.Point(124, 311)
        Me.tbPointCardAsVisaNumber.Name = "tbPointCardAsVisaNumber"
        Me.tbPointCardAsVisaNumber.ReadOnly = True
        Me.tbPointCardAsVisaNumber.Size = New System.Drawing.Size(253, 20)
        Me.tbPointCardAsVisaNumber.TabIndex = 1002
        Me.tbPointCardAsVisaNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPointValue
        '
        Me.lblPointValue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblPointValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPointValue.Location = New System.Drawing.Point(278, 354)
        Me.lblPointValue.Name = "lblPointValue"
        Me.lblPointValue.Size = New System.Drawing.Size(81, 23)
        Me.lblPointValue.TabIndex = 1005
        Me.lblPointValue.Text = "0"
        Me.lblPointValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPointValue.Visible = False
        '
        'lbl_PointBalance
        '
        Me.lbl_PointBalance.AutoSize = True
        Me.lbl_PointBalance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_PointBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_PointBalance.Location = New System.Drawing.Point(209, 358)
        Me.lbl_PointBalance.Name = "lbl_PointBalance"
        Me.lbl_PointBalance.Size = New System.Drawing.Size(63, 14)
        Me.lbl_PointBalance.TabIndex = 1003
        Me.lbl_PointBalance.Text = "رصيد النقاط"
        Me.lbl_PointBalance.Visible = False
        '
        'lbl_PointCount1
        '
        Me.lbl_PointCount1.AutoSize = True
        Me.lbl_PointCount1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_PointCount1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_PointCount1.Location = New System.Drawing.Point(390, 358)
        Me.lbl_PointCount1.Name = "lbl_PointCount1"
        Me.lbl_PointCount1.Size = New System.Drawing.Size(59, 14)
        Me.lbl_PointCount1.TabIndex = 1004
        Me.lbl_PointCount1.Text = "عدد النقاط"
        Me.lbl_PointCount1.Visible = False
        '
        'Btn_PointCardAsVisaNumber
        '
        Me.Btn_PointCardAsVisaNumber.ImageKey = My.Resources.ArResources.PrintByCat
        Me.Btn_PointCardAsVisaNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Btn_PointCardAsVisaNumber.Location = New System.Drawing.Point(25, 368)
        Me.Btn_PointCardAsVisaNumber.Name = "Btn_PointCardAsVisaNumber"
        Me.Btn_PointCardAsVisaNumber.Size = New System.Drawing.Size(90, 23)
        Me.Btn_PointCardAsVisaNumber.TabIndex = 1006
        Me.Btn_PointCardAsVisaNumber.Text = "dddd"
        Me.Btn_PointCardAsVisaNumber.UseVisualStyleBackColor = True
        Me.Btn_PointCardAsVisaNumber.Visible = False
        '
        'lbl_CustName
        '
        Me.lbl_CustName.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_CustName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl_CustName.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_CustName.Location = New System.Drawing.Point(292, 15)
        Me.lbl_CustName.Name = "lbl_CustName"
        Me.lbl_CustName.Size = New System.Drawing.Size(83, 23)
        Me.lbl_CustName.TabIndex = 1008
        Me.lbl_CustName.Text = "Customer Name"
        Me.lbl_CustName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_CustName
        '
        Me.txt_CustName.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CustName.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CustName.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_CustName.Location = New System.Drawing.Point(3, 10)
        Me.txt_CustName.MaxLength = 150
        Me.txt_CustName.Multiline = True
        Me.txt_CustName.Name = "txt_CustName"
        Me.txt_CustName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_CustName.Size = New System.Drawing.Size(374, 31)
        Me.txt_CustName.TabIndex = 1007
        Me.txt_CustName.Text = "Customer Name"
        Me.txt_CustName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblValueInCurrence
        '
        Me.lblValueInCurrence.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValueInCurrence.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblValueInCurrence.Location = New System.Drawing.Point(103, 354)
        Me.lblValueInCurrence.Name = "lblValueInCurrence"
        Me.lblValueInCurrence.Size = New System.Drawing.Size(100, 23)
        Me.lblValueInCurrence.TabIndex = 1009
        Me.lblValueInCurrence.Text = "0"
        Me.lblValueInCurrence.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbTypePrice
        '
        Me.cmbTypePrice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypePrice.Enabled = False
        Me.cmbTypePrice.FormattingEnabled = True
        Me.cmbTypePrice.Location = New System.Drawing.Point(408, 20)
        Me.cmbTypePrice.Name = "cmbTypePrice"
        Me.cmbTypePrice.Size = New System.Drawing.Size(109, 21)
        Me.cmbTypePrice.TabIndex = 1010
        '
        'lbl_CustSalePrice
        '
        Me.lbl_CustSalePrice.ImageKey = My.Resources.ArResources.PrintByCat
        Me.lbl_CustSalePrice.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_CustSalePrice.Location = New System.Drawing.Point(522, 20)
        Me.lbl_CustSalePrice.Name = "lbl_CustSalePrice"
        Me.lbl_CustSalePrice.Size = New System.Drawing.Size(100, 23)
        Me.lbl_CustSalePrice.TabIndex = 1011
        Me.lbl_CustSalePrice.Text = "g"
        Me.lbl_CustSalePrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cust_TotalInv
        '
        Me.Cust_TotalInv.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Cust_TotalInv.ImageKey = My.Resources.ArResources.PrintByCat
        Me.Cust_TotalInv.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Cust_TotalInv.Location = New System.Drawing.Point(197, 377)
        Me.Cust_TotalInv.Name = "Cust_TotalInv"
        Me.Cust_TotalInv.Size = New System.Drawing.Size(98, 20)
        Me.Cust_TotalInv.TabIndex = 1012
        Me.Cust_TotalInv.Text = "0.0"
        Me.Cust_TotalInv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Frm_RewardsCustomer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 403)
        Me.Controls.Add(Me.Cust_TotalInv)
        Me.Controls.Add(Me.cmbTypePrice)
        Me.Controls.Add(Me.lbl_CustSalePrice)
        Me.Controls.Add(Me.lblValueInCurrence)
        Me.Controls.Add(Me.lbl_CustName)
        Me.Controls.Add(Me.txt_CustName)
        Me.Controls.Add(Me.Btn_PointCardAsVisaNumber)
        Me.Controls.Add(Me.lblPointValue)
        Me.Controls.Add(Me.lbl_PointBalance)
        Me.Controls.Add(Me.lbl_PointCount1)
        Me.Controls.Add(Me.lbl_CustCard)
        Me.Controls.Add(Me.tbPointCardAsVisaNumber)
        Me.Controls.Add(Me.DGvCust_Gift)
        Me.Controls.Add(Me.DataGridGift)
        Me.Name = "Frm_RewardsCustomer"
        Me.Text = "Frm_RewardsCustomer"
        CType(Me.DataGridGift, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGvCust_Gift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridGift As DataGridView
    Friend WithEvents Col_GiftBarcode As DataGridViewTextBoxColumn
    Friend WithEvents Col_CreateDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_PGiftValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_CurrentValue As DataGridViewTextBoxColumn
    Friend WithEvents DGvCust_Gift As DataGridView
    Friend WithEvents Col_No As DataGridViewTextBoxColumn
    Friend WithEvents Col_GridDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_GiftValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_TotalValue As DataGridViewTextBoxColumn
    Friend WithEvents lbl_CustCard As Label
    Public WithEvents tbPointCardAsVisaNumber As TextBox
    Friend WithEvents lblPointValue As Label
    Friend WithEvents lbl_PointBalance As Label
    Friend WithEvents lbl_PointCount1 As Label
    Friend WithEvents Btn_PointCardAsVisaNumber As Button
    Friend WithEvents lbl_CustName As Label
    Friend WithEvents txt_CustName As TextBox
    Friend WithEvents lblValueInCurrence As Label
    Friend WithEvents cmbTypePrice As ComboBox
    Friend WithEvents lbl_CustSalePrice As Label
    Friend WithEvents Cust_TotalInv As Label
End Class
