<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_BatchNoSearch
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_BatchNoSearch))
        Me.Gb_BatchNo = New System.Windows.Forms.GroupBox()
        Me.btn_Print = New System.Windows.Forms.Button()
        Me.txtTransNo = New System.Windows.Forms.TextBox()
        Me.lbl_TransNo = New System.Windows.Forms.Label()
        Me.btn_Search = New System.Windows.Forms.Button()
        Me.txtBatchNo = New System.Windows.Forms.TextBox()
        Me.lbl_BatchNo = New System.Windows.Forms.Label()
        Me.gvMassIntegration = New System.Windows.Forms.DataGridView()
        Me.Col_Invoice_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Reference_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Signature = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CardType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ExpirationDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ClientName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Inv_NoIntegration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ResponseCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_message = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PaymentType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TransactionType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Fee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TaxAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TipAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_FeeAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TotalAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TransDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TVR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TSI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ARC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Signature2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Pos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Branch_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Balance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_BatchNum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_EntryType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PicSign = New System.Windows.Forms.PictureBox()
        Me.btn_SearchLog = New System.Windows.Forms.Button()
        Me.Gb_BatchNo.SuspendLayout()
        CType(Me.gvMassIntegration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Gb_BatchNo
        '
        Me.Gb_BatchNo.Controls.Add(Me.btn_SearchLog)
        Me.Gb_BatchNo.Controls.Add(Me.btn_Print)
        Me.Gb_BatchNo.Controls.Add(Me.txtTransNo)
        Me.Gb_BatchNo.Controls.Add(Me.lbl_TransNo)
        Me.Gb_BatchNo.Controls.Add(Me.btn_Search)
        Me.Gb_BatchNo.Controls.Add(Me.txtBatchNo)
        Me.Gb_BatchNo.Controls.Add(Me.lbl_BatchNo)
        resources.ApplyResources(Me.Gb_BatchNo, "Gb_BatchNo")
        Me.Gb_BatchNo.Name = "Gb_BatchNo"
        Me.Gb_BatchNo.TabStop = False
        '
        'btn_Print
        '
        resources.ApplyResources(Me.btn_Print, "btn_Print")
        Me.btn_Print.Name = "btn_Print"
        Me.btn_Print.UseVisualStyleBackColor = True
        '
        'txtTransNo
        '
        Me.txtTransNo.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.txtTransNo, "txtTransNo")
        Me.txtTransNo.Name = "txtTransNo"
        '
        'lbl_TransNo
        '
        resources.ApplyResources(Me.lbl_TransNo, "lbl_TransNo")
        Me.lbl_TransNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_TransNo.Name = "lbl_TransNo"
        '
        'btn_Search
        '
        resources.ApplyResources(Me.btn_Search, "btn_Search")
        Me.btn_Search.Name = "btn_Search"
        Me.btn_Search.UseVisualStyleBackColor = True
        '
        'txtBatchNo
        '
        Me.txtBatchNo.Cursor = System.Windows.Forms.Cursors.Default
        resources.ApplyResources(Me.txtBatchNo, "txtBatchNo")
        Me.txtBatchNo.Name = "txtBatchNo"
        '
        'lbl_BatchNo
        '
        resources.ApplyResources(Me.lbl_BatchNo, "lbl_BatchNo")
        Me.lbl_BatchNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_BatchNo.Name = "lbl_BatchNo"
        '
        'gvMassIntegration
        '
        resources.ApplyResources(Me.gvMassIntegration, "gvMassIntegration")
        Me.gvMassIntegration.AllowUserToAddRows = False
        Me.gvMassIntegration.AllowUserToDeleteRows = False
        Me.gvMassIntegration.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvMassIntegration.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvMassIntegration.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Invoice_No, Me.Col_Reference_Id, Me.Col_Signature, Me.Col_CardType, Me.Col_ExpirationDate, Me.Col_ClientName, Me.Col_Inv_NoIntegration, Me.Col_ResponseCode, Me.Col_message, Me.Col_PaymentType, Me.Col_TransactionType, Me.Col_Fee, Me.Col_Amount, Me.Col_TaxAmount, Me.Col_TipAmount, Me.Col_FeeAmount, Me.Col_TotalAmount, Me.Col_TransDateTime, Me.Col_TVR, Me.Col_TSI, Me.Col_ARC, Me.Col_Signature2, Me.Col_Pos, Me.Col_Branch_No, Me.Col_Balance, Me.Col_BatchNum, Me.Col_EntryType})
        Me.gvMassIntegration.Cursor = System.Windows.Forms.Cursors.Default
        Me.gvMassIntegration.Name = "gvMassIntegration"
        Me.gvMassIntegration.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvMassIntegration.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gvMassIntegration.RowHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.gvMassIntegration.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gvMassIntegration.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_Invoice_No
        '
        Me.Col_Invoice_No.DataPropertyName = "Invoice_No"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_Invoice_No.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Col_Invoice_No, "Col_Invoice_No")
        Me.Col_Invoice_No.Name = "Col_Invoice_No"
        Me.Col_Invoice_No.ReadOnly = True
        '
        'Col_Reference_Id
        '
        Me.Col_Reference_Id.DataPropertyName = "Reference_Id"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_Reference_Id.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Col_Reference_Id, "Col_Reference_Id")
        Me.Col_Reference_Id.Name = "Col_Reference_Id"
        Me.Col_Reference_Id.ReadOnly = True
        '
        'Col_Signature
        '
        Me.Col_Signature.DataPropertyName = "Signature"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Signature.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Col_Signature, "Col_Signature")
        Me.Col_Signature.Name = "Col_Signature"
        Me.Col_Signature.ReadOnly = True
        Me.Col_Signature.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Col_CardType
        '
        Me.Col_CardType.DataPropertyName = "CardType"
        resources.ApplyResources(Me.Col_CardType, "Col_CardType")
        Me.Col_CardType.Name = "Col_CardType"
        Me.Col_CardType.ReadOnly = True
        '
        'Col_ExpirationDate
        '
        Me.Col_ExpirationDate.DataPropertyName = "ExpirationDate"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_ExpirationDate.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Col_ExpirationDate, "Col_ExpirationDate")
        Me.Col_ExpirationDate.Name = "Col_ExpirationDate"
        Me.Col_ExpirationDate.ReadOnly = True
        Me.Col_ExpirationDate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Col_ClientName
        '
        Me.Col_ClientName.DataPropertyName = "ClientName"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Col_ClientName.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Col_ClientName, "Col_ClientName")
        Me.Col_ClientName.Name = "Col_ClientName"
        Me.Col_ClientName.ReadOnly = True
        Me.Col_ClientName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Col_Inv_NoIntegration
        '
        Me.Col_Inv_NoIntegration.DataPropertyName = "Inv_NoIntegration"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_Inv_NoIntegration.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Col_Inv_NoIntegration, "Col_Inv_NoIntegration")
        Me.Col_Inv_NoIntegration.Name = "Col_Inv_NoIntegration"
        Me.Col_Inv_NoIntegration.ReadOnly = True
        '
        'Col_ResponseCode
        '
        Me.Col_ResponseCode.DataPropertyName = "ResponseCode"
        resources.ApplyResources(Me.Col_ResponseCode, "Col_ResponseCode")
        Me.Col_ResponseCode.Name = "Col_ResponseCode"
        Me.Col_ResponseCode.ReadOnly = True
        '
        'Col_message
        '
        Me.Col_message.DataPropertyName = "message"
        resources.ApplyResources(Me.Col_message, "Col_message")
        Me.Col_message.Name = "Col_message"
        Me.Col_message.ReadOnly = True
        '
        'Col_PaymentType
        '
        Me.Col_PaymentType.DataPropertyName = "PaymentType"
        resources.ApplyResources(Me.Col_PaymentType, "Col_PaymentType")
        Me.Col_PaymentType.Name = "Col_PaymentType"
        Me.Col_PaymentType.ReadOnly = True
        '
        'Col_TransactionType
        '
        Me.Col_TransactionType.DataPropertyName = "TransactionType"
        resources.ApplyResources(Me.Col_TransactionType, "Col_TransactionType")
        Me.Col_TransactionType.Name = "Col_TransactionType"
        Me.Col_TransactionType.ReadOnly = True
        '
        'Col_Fee
        '
        Me.Col_Fee.DataPropertyName = "Fee"
        resources.ApplyResources(Me.Col_Fee, "Col_Fee")
        Me.Col_Fee.Name = "Col_Fee"
        Me.Col_Fee.ReadOnly = True
        '
        'Col_Amount
        '
        Me.Col_Amount.DataPropertyName = "Amount"
        resources.ApplyResources(Me.Col_Amount, "Col_Amount")
        Me.Col_Amount.Name = "Col_Amount"
        Me.Col_Amount.ReadOnly = True
        '
        'Col_TaxAmount
        '
        Me.Col_TaxAmount.DataPropertyName = "TaxAmount"
        resources.ApplyResources(Me.Col_TaxAmount, "Col_TaxAmount")
        Me.Col_TaxAmount.Name = "Col_TaxAmount"
        Me.Col_TaxAmount.ReadOnly = True
        '
        'Col_TipAmount
        '
        Me.Col_TipAmount.DataPropertyName = "TipAmount"
        resources.ApplyResources(Me.Col_TipAmount, "Col_TipAmount")
        Me.Col_TipAmount.Name = "Col_TipAmount"
        Me.Col_TipAmount.ReadOnly = True
        '
        'Col_FeeAmount
        '
        Me.Col_FeeAmount.DataPropertyName = "FeeAmount"
        resources.ApplyResources(Me.Col_FeeAmount, "Col_FeeAmount")
        Me.Col_FeeAmount.Name = "Col_FeeAmount"
        Me.Col_FeeAmount.ReadOnly = True
        '
        'Col_TotalAmount
        '
        Me.Col_TotalAmount.DataPropertyName = "TotalAmount"
        resources.ApplyResources(Me.Col_TotalAmount, "Col_TotalAmount")
        Me.Col_TotalAmount.Name = "Col_TotalAmount"
        Me.Col_TotalAmount.ReadOnly = True
        '
        'Col_TransDateTime
        '
        Me.Col_TransDateTime.DataPropertyName = "TransDateTime"
        resources.ApplyResources(Me.Col_TransDateTime, "Col_TransDateTime")
        Me.Col_TransDateTime.Name = "Col_TransDateTime"
        Me.Col_TransDateTime.ReadOnly = True
        '
        'Col_TVR
        '
        Me.Col_TVR.DataPropertyName = "TVR"
        resources.ApplyResources(Me.Col_TVR, "Col_TVR")
        Me.Col_TVR.Name = "Col_TVR"
        Me.Col_TVR.ReadOnly = True
        '
        'Col_TSI
        '
        Me.Col_TSI.DataPropertyName = "TSI"
        resources.ApplyResources(Me.Col_TSI, "Col_TSI")
        Me.Col_TSI.Name = "Col_TSI"
        Me.Col_TSI.ReadOnly = True
        '
        'Col_ARC
        '
        Me.Col_ARC.DataPropertyName = "ARC"
        resources.ApplyResources(Me.Col_ARC, "Col_ARC")
        Me.Col_ARC.Name = "Col_ARC"
        Me.Col_ARC.ReadOnly = True
        '
        'Col_Signature2
        '
        Me.Col_Signature2.DataPropertyName = "Signature2"
        resources.ApplyResources(Me.Col_Signature2, "Col_Signature2")
        Me.Col_Signature2.Name = "Col_Signature2"
        Me.Col_Signature2.ReadOnly = True
        '
        'Col_Pos
        '
        Me.Col_Pos.DataPropertyName = "Pos"
        resources.ApplyResources(Me.Col_Pos, "Col_Pos")
        Me.Col_Pos.Name = "Col_Pos"
        Me.Col_Pos.ReadOnly = True
        '
        'Col_Branch_No
        '
        Me.Col_Branch_No.DataPropertyName = "Branch_No"
        resources.ApplyResources(Me.Col_Branch_No, "Col_Branch_No")
        Me.Col_Branch_No.Name = "Col_Branch_No"
        Me.Col_Branch_No.ReadOnly = True
        '
        'Col_Balance
        '
        Me.Col_Balance.DataPropertyName = "Balance"
        resources.ApplyResources(Me.Col_Balance, "Col_Balance")
        Me.Col_Balance.Name = "Col_Balance"
        Me.Col_Balance.ReadOnly = True
        '
        'Col_BatchNum
        '
        Me.Col_BatchNum.DataPropertyName = "BatchNum"
        resources.ApplyResources(Me.Col_BatchNum, "Col_BatchNum")
        Me.Col_BatchNum.Name = "Col_BatchNum"
        Me.Col_BatchNum.ReadOnly = True
        '
        'Col_EntryType
        '
        Me.Col_EntryType.DataPropertyName = "EntryType"
        resources.ApplyResources(Me.Col_EntryType, "Col_EntryType")
        Me.Col_EntryType.Name = "Col_EntryType"
        Me.Col_EntryType.ReadOnly = True
        '
        'PicSign
        '
        resources.ApplyResources(Me.PicSign, "PicSign")
        Me.PicSign.Name = "PicSign"
        Me.PicSign.TabStop = False
        '
        'btn_SearchLog
        '
        resources.ApplyResources(Me.btn_SearchLog, "btn_SearchLog")
        Me.btn_SearchLog.Name = "btn_SearchLog"
        Me.btn_SearchLog.UseVisualStyleBackColor = True
        '
        'Frm_BatchNoSearch
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PicSign)
        Me.Controls.Add(Me.gvMassIntegration)
        Me.Controls.Add(Me.Gb_BatchNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_BatchNoSearch"
        Me.Gb_BatchNo.ResumeLayout(False)
        Me.Gb_BatchNo.PerformLayout()
        CType(Me.gvMassIntegration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Gb_BatchNo As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Search As System.Windows.Forms.Button
    Friend WithEvents txtBatchNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_BatchNo As System.Windows.Forms.Label
    Friend WithEvents gvMassIntegration As System.Windows.Forms.DataGridView
    Friend WithEvents PicSign As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Print As System.Windows.Forms.Button
    Friend WithEvents txtTransNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TransNo As System.Windows.Forms.Label
    Friend WithEvents Col_Invoice_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Reference_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Signature As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_CardType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ExpirationDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ClientName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Inv_NoIntegration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ResponseCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_message As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_PaymentType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_TransactionType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Fee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_TaxAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_TipAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_FeeAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_TotalAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_TransDateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_TVR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_TSI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ARC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Signature2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Pos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Branch_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Balance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_BatchNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_EntryType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_SearchLog As Button
End Class
