<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CustomrHistory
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
        Me.TreeCustomer = New System.Windows.Forms.TreeView()
        Me.Btn_TreeSetting = New System.Windows.Forms.Button()
        Me.Btn_CustTree = New System.Windows.Forms.Button()
        Me.Cmb_D_Customer = New System.Windows.Forms.ComboBox()
        Me.txt_D_No = New System.Windows.Forms.TextBox()
        Me.txtCustNo = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TreeCustomer
        '
        Me.TreeCustomer.Indent = 20
        Me.TreeCustomer.Location = New System.Drawing.Point(435, 161)
        Me.TreeCustomer.Name = "TreeCustomer"
        Me.TreeCustomer.RightToLeftLayout = True
        Me.TreeCustomer.Size = New System.Drawing.Size(186, 231)
        Me.TreeCustomer.TabIndex = 135
        Me.TreeCustomer.Visible = False
        '
        'Btn_TreeSetting
        '
        Me.Btn_TreeSetting.ImageKey = My.Resources.ArResources.PrintByCat
        Me.Btn_TreeSetting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Btn_TreeSetting.Location = New System.Drawing.Point(152, 109)
        Me.Btn_TreeSetting.Name = "Btn_TreeSetting"
        Me.Btn_TreeSetting.Size = New System.Drawing.Size(92, 23)
        Me.Btn_TreeSetting.TabIndex = 136
        Me.Btn_TreeSetting.Text = "d"
        Me.Btn_TreeSetting.UseVisualStyleBackColor = True
        Me.Btn_TreeSetting.Visible = False
        '
        'Btn_CustTree
        '
        Me.Btn_CustTree.ImageKey = My.Resources.ArResources.PrintByCat
        Me.Btn_CustTree.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Btn_CustTree.Location = New System.Drawing.Point(53, 109)
        Me.Btn_CustTree.Name = "Btn_CustTree"
        Me.Btn_CustTree.Size = New System.Drawing.Size(75, 23)
        Me.Btn_CustTree.TabIndex = 138
        Me.Btn_CustTree.Text = "dddd"
        Me.Btn_CustTree.UseVisualStyleBackColor = True
        '
        'Cmb_D_Customer
        '
        Me.Cmb_D_Customer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_D_Customer.Enabled = False
        Me.Cmb_D_Customer.FormattingEnabled = True
        Me.Cmb_D_Customer.Location = New System.Drawing.Point(53, 82)
        Me.Cmb_D_Customer.Name = "Cmb_D_Customer"
        Me.Cmb_D_Customer.Size = New System.Drawing.Size(317, 21)
        Me.Cmb_D_Customer.TabIndex = 137
        Me.Cmb_D_Customer.Visible = False
        '
        'txt_D_No
        '
        Me.txt_D_No.BackColor = System.Drawing.Color.White
        Me.txt_D_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_D_No.Enabled = False
        Me.txt_D_No.Location = New System.Drawing.Point(317, 112)
        Me.txt_D_No.MaxLength = 3
        Me.txt_D_No.Name = "txt_D_No"
        Me.txt_D_No.ReadOnly = True
        Me.txt_D_No.Size = New System.Drawing.Size(53, 20)
        Me.txt_D_No.TabIndex = 139
        Me.txt_D_No.Text = "0"
        Me.txt_D_No.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCustNo
        '
        Me.txtCustNo.BackColor = System.Drawing.Color.White
        Me.txtCustNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustNo.Enabled = False
        Me.txtCustNo.Location = New System.Drawing.Point(317, 44)
        Me.txtCustNo.MaxLength = 3
        Me.txtCustNo.Name = "txtCustNo"
        Me.txtCustNo.ReadOnly = True
        Me.txtCustNo.Size = New System.Drawing.Size(53, 20)
        Me.txtCustNo.TabIndex = 140
        Me.txtCustNo.TabStop = False
        Me.txtCustNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCustNo.Visible = False
        '
        'Frm_CustomrHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 464)
        Me.Controls.Add(Me.txtCustNo)
        Me.Controls.Add(Me.txt_D_No)
        Me.Controls.Add(Me.Btn_CustTree)
        Me.Controls.Add(Me.Cmb_D_Customer)
        Me.Controls.Add(Me.TreeCustomer)
        Me.Controls.Add(Me.Btn_TreeSetting)
        Me.Name = "Frm_CustomrHistory"
        Me.Text = "Frm_CustomrHistory"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TreeCustomer As TreeView
    Friend WithEvents Btn_TreeSetting As Button
    Friend WithEvents Btn_CustTree As Button
    Friend WithEvents Cmb_D_Customer As ComboBox
    Friend WithEvents txt_D_No As TextBox
    Friend WithEvents txtCustNo As TextBox
End Class
