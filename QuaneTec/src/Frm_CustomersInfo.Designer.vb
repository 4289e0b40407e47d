<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CustomersInfo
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
        Me.gv_CustInfo = New System.Windows.Forms.DataGridView()
        Me.btn_DisplayCustInfo = New System.Windows.Forms.Button()
        Me.btn_AddService = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_ClearFilter = New System.Windows.Forms.Button()
        Me.cmb_OutLetId = New System.Windows.Forms.ComboBox()
        Me.Rb_SpcCust = New System.Windows.Forms.RadioButton()
        Me.Rb_CurrCust = New System.Windows.Forms.RadioButton()
        Me.Rb_AllCust = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.col_Comp_AName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Outlet_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_branch_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_trans_date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ReminingDays = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ExpirationMaintenanceDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_version = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_StartDateCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Start_WorkDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Comp_Address = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Comp_Phone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Comp_Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_receipt_number = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NoDaysNoTrans = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_NoDaysNotTransUntNow = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_RemittanceCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Comp_EName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Comp_UnderTax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Tax_Number = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Tax_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gv_CustInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gv_CustInfo
        '
        Me.gv_CustInfo.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_CustInfo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gv_CustInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_CustInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Comp_AName, Me.col_ID, Me.col_Outlet_ID, Me.col_branch_id, Me.col_trans_date, Me.col_ReminingDays, Me.col_ExpirationMaintenanceDate, Me.col_version, Me.col_StartDateCode, Me.col_Start_WorkDate, Me.col_Comp_Address, Me.col_Comp_Phone, Me.col_Comp_Email, Me.col_receipt_number, Me.col_NoDaysNoTrans, Me.col_NoDaysNotTransUntNow, Me.col_RemittanceCode, Me.col_Comp_EName, Me.col_Comp_UnderTax, Me.col_Tax_Number, Me.col_Tax_Date})
        Me.gv_CustInfo.Location = New System.Drawing.Point(5, 83)
        Me.gv_CustInfo.Name = "gv_CustInfo"
        Me.gv_CustInfo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.gv_CustInfo.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.gv_CustInfo.Size = New System.Drawing.Size(1004, 590)
        Me.gv_CustInfo.TabIndex = 1
        '
        'btn_DisplayCustInfo
        '
        Me.btn_DisplayCustInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_DisplayCustInfo.Location = New System.Drawing.Point(238, 11)
        Me.btn_DisplayCustInfo.Name = "btn_DisplayCustInfo"
        Me.btn_DisplayCustInfo.Size = New System.Drawing.Size(227, 33)
        Me.btn_DisplayCustInfo.TabIndex = 2
        Me.btn_DisplayCustInfo.Text = "Display customer info."
        Me.btn_DisplayCustInfo.UseVisualStyleBackColor = True
        '
        'btn_AddService
        '
        Me.btn_AddService.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AddService.Location = New System.Drawing.Point(5, 11)
        Me.btn_AddService.Name = "btn_AddService"
        Me.btn_AddService.Size = New System.Drawing.Size(227, 33)
        Me.btn_AddService.TabIndex = 3
        Me.btn_AddService.Text = "Add customer service"
        Me.btn_AddService.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_ClearFilter)
        Me.GroupBox1.Controls.Add(Me.cmb_OutLetId)
        Me.GroupBox1.Controls.Add(Me.Rb_SpcCust)
        Me.GroupBox1.Controls.Add(Me.Rb_CurrCust)
        Me.GroupBox1.Controls.Add(Me.Rb_AllCust)
        Me.GroupBox1.Location = New System.Drawing.Point(471, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(541, 39)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "متابعة العملاء"
        '
        'btn_ClearFilter
        '
        Me.btn_ClearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ClearFilter.Location = New System.Drawing.Point(4, 11)
        Me.btn_ClearFilter.Name = "btn_ClearFilter"
        Me.btn_ClearFilter.Size = New System.Drawing.Size(24, 23)
        Me.btn_ClearFilter.TabIndex = 4
        Me.btn_ClearFilter.Text = "-"
        Me.btn_ClearFilter.UseVisualStyleBackColor = True
        '
        'cmb_OutLetId
        '
        Me.cmb_OutLetId.FormattingEnabled = True
        Me.cmb_OutLetId.Location = New System.Drawing.Point(35, 14)
        Me.cmb_OutLetId.Name = "cmb_OutLetId"
        Me.cmb_OutLetId.Size = New System.Drawing.Size(242, 21)
        Me.cmb_OutLetId.TabIndex = 3
        '
        'Rb_SpcCust
        '
        Me.Rb_SpcCust.AutoSize = True
        Me.Rb_SpcCust.Location = New System.Drawing.Point(283, 14)
        Me.Rb_SpcCust.Name = "Rb_SpcCust"
        Me.Rb_SpcCust.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Rb_SpcCust.Size = New System.Drawing.Size(73, 17)
        Me.Rb_SpcCust.TabIndex = 2
        Me.Rb_SpcCust.TabStop = True
        Me.Rb_SpcCust.Text = "عميل محدد"
        Me.Rb_SpcCust.UseVisualStyleBackColor = True
        '
        'Rb_CurrCust
        '
        Me.Rb_CurrCust.AutoSize = True
        Me.Rb_CurrCust.Location = New System.Drawing.Point(446, 14)
        Me.Rb_CurrCust.Name = "Rb_CurrCust"
        Me.Rb_CurrCust.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Rb_CurrCust.Size = New System.Drawing.Size(86, 17)
        Me.Rb_CurrCust.TabIndex = 1
        Me.Rb_CurrCust.TabStop = True
        Me.Rb_CurrCust.Text = "العميل الحالي"
        Me.Rb_CurrCust.UseVisualStyleBackColor = True
        '
        'Rb_AllCust
        '
        Me.Rb_AllCust.AutoSize = True
        Me.Rb_AllCust.Location = New System.Drawing.Point(363, 14)
        Me.Rb_AllCust.Name = "Rb_AllCust"
        Me.Rb_AllCust.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Rb_AllCust.Size = New System.Drawing.Size(72, 17)
        Me.Rb_AllCust.TabIndex = 0
        Me.Rb_AllCust.TabStop = True
        Me.Rb_AllCust.Text = "كل العملاء"
        Me.Rb_AllCust.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(193, 49)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(272, 33)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Maintenace cost التسديدات"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'col_Comp_AName
        '
        Me.col_Comp_AName.DataPropertyName = "Comp_AName"
        Me.col_Comp_AName.HeaderText = "اسم الشركه عربي"
        Me.col_Comp_AName.Name = "col_Comp_AName"
        '
        'col_ID
        '
        Me.col_ID.DataPropertyName = "ID"
        Me.col_ID.HeaderText = "ID"
        Me.col_ID.Name = "col_ID"
        Me.col_ID.Visible = False
        '
        'col_Outlet_ID
        '
        Me.col_Outlet_ID.DataPropertyName = "Outlet_ID"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col_Outlet_ID.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_Outlet_ID.HeaderText = "اسم المحل"
        Me.col_Outlet_ID.Name = "col_Outlet_ID"
        Me.col_Outlet_ID.Width = 50
        '
        'col_branch_id
        '
        Me.col_branch_id.DataPropertyName = "branch_id"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col_branch_id.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_branch_id.HeaderText = "رمز الفرع"
        Me.col_branch_id.Name = "col_branch_id"
        Me.col_branch_id.Width = 50
        '
        'col_trans_date
        '
        Me.col_trans_date.DataPropertyName = "trans_date"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.col_trans_date.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_trans_date.HeaderText = "تاريخ اخر فاتورة مرحلة"
        Me.col_trans_date.Name = "col_trans_date"
        Me.col_trans_date.Width = 80
        '
        'col_ReminingDays
        '
        Me.col_ReminingDays.DataPropertyName = "ReminingDays"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.col_ReminingDays.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_ReminingDays.HeaderText = "عدد الايام  المتبقية للتفعيل"
        Me.col_ReminingDays.Name = "col_ReminingDays"
        Me.col_ReminingDays.Width = 50
        '
        'col_ExpirationMaintenanceDate
        '
        Me.col_ExpirationMaintenanceDate.DataPropertyName = "ExpirationMaintenanceDate"
        Me.col_ExpirationMaintenanceDate.HeaderText = "تاريخ انتهاء عقد الصيانه"
        Me.col_ExpirationMaintenanceDate.Name = "col_ExpirationMaintenanceDate"
        Me.col_ExpirationMaintenanceDate.Width = 80
        '
        'col_version
        '
        Me.col_version.DataPropertyName = "ClientVersion"
        Me.col_version.HeaderText = "رقم الاصدار"
        Me.col_version.Name = "col_version"
        Me.col_version.Width = 50
        '
        'col_StartDateCode
        '
        Me.col_StartDateCode.DataPropertyName = "StartDateCode"
        Me.col_StartDateCode.HeaderText = "StartDateCode"
        Me.col_StartDateCode.Name = "col_StartDateCode"
        Me.col_StartDateCode.Visible = False
        '
        'col_Start_WorkDate
        '
        Me.col_Start_WorkDate.DataPropertyName = "Start_WorkDate"
        Me.col_Start_WorkDate.HeaderText = "تاريخ بدء العمل"
        Me.col_Start_WorkDate.Name = "col_Start_WorkDate"
        Me.col_Start_WorkDate.Width = 70
        '
        'col_Comp_Address
        '
        Me.col_Comp_Address.DataPropertyName = "Comp_Address"
        Me.col_Comp_Address.HeaderText = "العنوان"
        Me.col_Comp_Address.Name = "col_Comp_Address"
        '
        'col_Comp_Phone
        '
        Me.col_Comp_Phone.DataPropertyName = "Comp_Phone"
        Me.col_Comp_Phone.HeaderText = "الهاتف"
        Me.col_Comp_Phone.Name = "col_Comp_Phone"
        '
        'col_Comp_Email
        '
        Me.col_Comp_Email.DataPropertyName = "Comp_Email"
        Me.col_Comp_Email.HeaderText = "ايميل الشركه"
        Me.col_Comp_Email.Name = "col_Comp_Email"
        '
        'col_receipt_number
        '
        Me.col_receipt_number.DataPropertyName = "receipt_number"
        Me.col_receipt_number.HeaderText = "رقم اخر فاتوره"
        Me.col_receipt_number.Name = "col_receipt_number"
        Me.col_receipt_number.Width = 50
        '
        'col_NoDaysNoTrans
        '
        Me.col_NoDaysNoTrans.DataPropertyName = "LastWorktDateCode"
        Me.col_NoDaysNoTrans.HeaderText = "عدد الايام الغير مرحلة"
        Me.col_NoDaysNoTrans.Name = "col_NoDaysNoTrans"
        Me.col_NoDaysNoTrans.Visible = False
        '
        'col_NoDaysNotTransUntNow
        '
        Me.col_NoDaysNotTransUntNow.DataPropertyName = "ActivationCode"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.col_NoDaysNotTransUntNow.DefaultCellStyle = DataGridViewCellStyle6
        Me.col_NoDaysNotTransUntNow.HeaderText = "رمز التفعيل"
        Me.col_NoDaysNotTransUntNow.Name = "col_NoDaysNotTransUntNow"
        Me.col_NoDaysNotTransUntNow.Visible = False
        Me.col_NoDaysNotTransUntNow.Width = 140
        '
        'col_RemittanceCode
        '
        Me.col_RemittanceCode.DataPropertyName = "RemittanceCode"
        Me.col_RemittanceCode.HeaderText = "RemittanceCode"
        Me.col_RemittanceCode.Name = "col_RemittanceCode"
        Me.col_RemittanceCode.Visible = False
        '
        'col_Comp_EName
        '
        Me.col_Comp_EName.DataPropertyName = "Comp_EName"
        Me.col_Comp_EName.HeaderText = "اسم الشركه انكليزي"
        Me.col_Comp_EName.Name = "col_Comp_EName"
        Me.col_Comp_EName.Visible = False
        '
        'col_Comp_UnderTax
        '
        Me.col_Comp_UnderTax.DataPropertyName = "Comp_UnderTax"
        Me.col_Comp_UnderTax.HeaderText = "هل الشركه خاضعه للضريبه"
        Me.col_Comp_UnderTax.Name = "col_Comp_UnderTax"
        '
        'col_Tax_Number
        '
        Me.col_Tax_Number.DataPropertyName = "Tax_Number"
        Me.col_Tax_Number.HeaderText = "الرقم الضريبي"
        Me.col_Tax_Number.Name = "col_Tax_Number"
        Me.col_Tax_Number.Visible = False
        Me.col_Tax_Number.Width = 70
        '
        'col_Tax_Date
        '
        Me.col_Tax_Date.DataPropertyName = "Tax_Date"
        Me.col_Tax_Date.HeaderText = "تاريخ الخضوع للضريبه"
        Me.col_Tax_Date.Name = "col_Tax_Date"
        Me.col_Tax_Date.Visible = False
        Me.col_Tax_Date.Width = 80
        '
        'Frm_CustomersInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 685)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_AddService)
        Me.Controls.Add(Me.btn_DisplayCustInfo)
        Me.Controls.Add(Me.gv_CustInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Frm_CustomersInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_CustomersInfo"
        CType(Me.gv_CustInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gv_CustInfo As DataGridView
    Friend WithEvents btn_DisplayCustInfo As Button
    Friend WithEvents btn_AddService As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Rb_AllCust As RadioButton
    Friend WithEvents Rb_SpcCust As RadioButton
    Friend WithEvents Rb_CurrCust As RadioButton
    Friend WithEvents cmb_OutLetId As ComboBox
    Friend WithEvents btn_ClearFilter As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents col_Comp_AName As DataGridViewTextBoxColumn
    Friend WithEvents col_ID As DataGridViewTextBoxColumn
    Friend WithEvents col_Outlet_ID As DataGridViewTextBoxColumn
    Friend WithEvents col_branch_id As DataGridViewTextBoxColumn
    Friend WithEvents col_trans_date As DataGridViewTextBoxColumn
    Friend WithEvents col_ReminingDays As DataGridViewTextBoxColumn
    Friend WithEvents col_ExpirationMaintenanceDate As DataGridViewTextBoxColumn
    Friend WithEvents col_version As DataGridViewTextBoxColumn
    Friend WithEvents col_StartDateCode As DataGridViewTextBoxColumn
    Friend WithEvents col_Start_WorkDate As DataGridViewTextBoxColumn
    Friend WithEvents col_Comp_Address As DataGridViewTextBoxColumn
    Friend WithEvents col_Comp_Phone As DataGridViewTextBoxColumn
    Friend WithEvents col_Comp_Email As DataGridViewTextBoxColumn
    Friend WithEvents col_receipt_number As DataGridViewTextBoxColumn
    Friend WithEvents col_NoDaysNoTrans As DataGridViewTextBoxColumn
    Friend WithEvents col_NoDaysNotTransUntNow As DataGridViewTextBoxColumn
    Friend WithEvents col_RemittanceCode As DataGridViewTextBoxColumn
    Friend WithEvents col_Comp_EName As DataGridViewTextBoxColumn
    Friend WithEvents col_Comp_UnderTax As DataGridViewTextBoxColumn
    Friend WithEvents col_Tax_Number As DataGridViewTextBoxColumn
    Friend WithEvents col_Tax_Date As DataGridViewTextBoxColumn
End Class
