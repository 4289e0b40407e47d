<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_customeraccount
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_customeraccount))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DV_Gift = New System.Windows.Forms.DataGridView()
        Me.Col_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CurrentValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cmb_D_Customer = New System.Windows.Forms.ComboBox()
        Me.ll_CustGroup = New System.Windows.Forms.LinkLabel()
        Me.cmbCustGrp = New System.Windows.Forms.ComboBox()
        Me.lbl_No = New System.Windows.Forms.Label()
        Me.LbNo = New System.Windows.Forms.Label()
        Me.lbl_TotalOfValue = New System.Windows.Forms.Label()
        Me.LbTotal = New System.Windows.Forms.Label()
        Me.lbl_TotalOfCValue = New System.Windows.Forms.Label()
        Me.LbSub = New System.Windows.Forms.Label()
        Me.ll_Cust = New System.Windows.Forms.LinkLabel()
        Me.txtCustNo = New System.Windows.Forms.TextBox()
        Me.Btn_Print = New System.Windows.Forms.Button()
        CType(Me.DV_Gift, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DV_Gift
        '
        Me.DV_Gift.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DV_Gift.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DV_Gift.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DV_Gift.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Barcode, Me.Col_Date, Me.Col_Value, Me.Col_CurrentValue})
        Me.DV_Gift.GridColor = System.Drawing.SystemColors.ActiveCaption
        resources.ApplyResources(Me.DV_Gift, "DV_Gift")
        Me.DV_Gift.MultiSelect = False
        Me.DV_Gift.Name = "DV_Gift"
        Me.DV_Gift.ReadOnly = True
        Me.DV_Gift.RowHeadersVisible = False
        Me.DV_Gift.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_Barcode
        '
        Me.Col_Barcode.DataPropertyName = "Gift_Barcode"
        resources.ApplyResources(Me.Col_Barcode, "Col_Barcode")
        Me.Col_Barcode.Name = "Col_Barcode"
        Me.Col_Barcode.ReadOnly = True
        Me.Col_Barcode.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_Date
        '
        Me.Col_Date.DataPropertyName = "Create_Date"
        DataGridViewCellStyle1.Format = "d"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Col_Date.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.Col_Date, "Col_Date")
        Me.Col_Date.Name = "Col_Date"
        Me.Col_Date.ReadOnly = True
        Me.Col_Date.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_Value
        '
        Me.Col_Value.DataPropertyName = "Gift_Value"
        DataGridViewCellStyle2.Format = "C2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Col_Value.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Col_Value, "Col_Value")
        Me.Col_Value.Name = "Col_Value"
        Me.Col_Value.ReadOnly = True
        Me.Col_Value.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Col_CurrentValue
        '
        Me.Col_CurrentValue.DataPropertyName = "CurrentValue"
        DataGridViewCellStyle3.Format = "C2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Col_CurrentValue.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Col_CurrentValue, "Col_CurrentValue")
        Me.Col_CurrentValue.Name = "Col_CurrentValue"
        Me.Col_CurrentValue.ReadOnly = True
        Me.Col_CurrentValue.ToolTipText = My.Resources.ArResources.CreditSup
        '
        'Cmb_D_Customer
        '
        Me.Cmb_D_Customer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Cmb_D_Customer, "Cmb_D_Customer")
        Me.Cmb_D_Customer.FormattingEnabled = True
        Me.Cmb_D_Customer.Name = "Cmb_D_Customer"
        '
        'll_CustGroup
        '
        Me.ll_CustGroup.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.ll_CustGroup, "ll_CustGroup")
        Me.ll_CustGroup.Name = "ll_CustGroup"
        '
        'cmbCustGrp
        '
        Me.cmbCustGrp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbCustGrp, "cmbCustGrp")
        Me.cmbCustGrp.FormattingEnabled = True
        Me.cmbCustGrp.Name = "cmbCustGrp"
        '
        'lbl_No
        '
        Me.lbl_No.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.lbl_No, "lbl_No")
        Me.lbl_No.Name = "lbl_No"
        '
        'LbNo
        '
        Me.LbNo.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.LbNo, "LbNo")
        Me.LbNo.Name = "LbNo"
        '
        'lbl_TotalOfValue
        '
        Me.lbl_TotalOfValue.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.lbl_TotalOfValue, "lbl_TotalOfValue")
        Me.lbl_TotalOfValue.Name = "lbl_TotalOfValue"
        '
        'LbTotal
        '
        Me.LbTotal.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.LbTotal, "LbTotal")
        Me.LbTotal.Name = "LbTotal"
        '
        'lbl_TotalOfCValue
        '
        Me.lbl_TotalOfCValue.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.lbl_TotalOfCValue, "lbl_TotalOfCValue")
        Me.lbl_TotalOfCValue.Name = "lbl_TotalOfCValue"
        '
        'LbSub
        '
        Me.LbSub.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.LbSub, "LbSub")
        Me.LbSub.Name = "LbSub"
        '
        'll_Cust
        '
        Me.ll_Cust.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.ll_Cust, "ll_Cust")
        Me.ll_Cust.Name = "ll_Cust"
        '
        'txtCustNo
        '
        Me.txtCustNo.BackColor = System.Drawing.Color.White
        Me.txtCustNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustNo, "txtCustNo")
        Me.txtCustNo.Name = "txtCustNo"
        Me.txtCustNo.ReadOnly = True
        '
        'Btn_Print
        '
        Me.Btn_Print.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.Btn_Print, "Btn_Print")
        Me.Btn_Print.Name = "Btn_Print"
        Me.Btn_Print.UseVisualStyleBackColor = True
        '
        'frm_customeraccount
        '
        Me.AllowDrop = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Btn_Print)
        Me.Controls.Add(Me.txtCustNo)
        Me.Controls.Add(Me.ll_Cust)
        Me.Controls.Add(Me.LbSub)
        Me.Controls.Add(Me.lbl_TotalOfCValue)
        Me.Controls.Add(Me.LbTotal)
        Me.Controls.Add(Me.lbl_TotalOfValue)
        Me.Controls.Add(Me.LbNo)
        Me.Controls.Add(Me.lbl_No)
        Me.Controls.Add(Me.DV_Gift)
        Me.Controls.Add(Me.Cmb_D_Customer)
        Me.Controls.Add(Me.ll_CustGroup)
        Me.Controls.Add(Me.cmbCustGrp)
        Me.Name = "frm_customeraccount"
        CType(Me.DV_Gift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DV_Gift As System.Windows.Forms.DataGridView
    Friend WithEvents Cmb_D_Customer As System.Windows.Forms.ComboBox
    Friend WithEvents ll_CustGroup As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbCustGrp As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_No As System.Windows.Forms.Label
    Friend WithEvents LbNo As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalOfValue As System.Windows.Forms.Label
    Friend WithEvents LbTotal As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalOfCValue As System.Windows.Forms.Label
    Friend WithEvents LbSub As System.Windows.Forms.Label
    Friend WithEvents ll_Cust As System.Windows.Forms.LinkLabel
    Friend WithEvents txtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Print As System.Windows.Forms.Button
    Friend WithEvents Col_Barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_CurrentValue As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
