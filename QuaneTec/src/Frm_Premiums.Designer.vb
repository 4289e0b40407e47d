<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_Premiums
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lbl_Customer = New System.Windows.Forms.Label()
        Me.cmbCustomer = New System.Windows.Forms.ComboBox()
        Me.lbl_Total = New System.Windows.Forms.Label()
        Me.txtSalePrice = New System.Windows.Forms.TextBox()
        Me.lbl_FirstPayValue = New System.Windows.Forms.Label()
        Me.txtFirstPaid = New System.Windows.Forms.TextBox()
        Me.lbl_PremiumCount = New System.Windows.Forms.Label()
        Me.txtPremiumCounts = New System.Windows.Forms.TextBox()
        Me.lbl_DatePermiums = New System.Windows.Forms.Label()
        Me.dtpPremiumDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_PremiumValue = New System.Windows.Forms.Label()
        Me.txtPremiumValue = New System.Windows.Forms.TextBox()
        Me.gvPremiums = New System.Windows.Forms.DataGridView()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Customer
        '
        Me.lbl_Customer.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Customer.Location = New System.Drawing.Point(10, 14)
        Me.lbl_Customer.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Customer.Text = "Customer"
        Me.lbl_Customer.Name = "lbl_Customer"
        '
        'cmbCustomer
        '
        Me.cmbCustomer.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbCustomer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomer.Location = New System.Drawing.Point(125, 12)
        Me.cmbCustomer.Size = New System.Drawing.Size(220, 24)
        Me.cmbCustomer.Name = "cmbCustomer"
        '
        'lbl_Total
        '
        Me.lbl_Total.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Total.Location = New System.Drawing.Point(10, 48)
        Me.lbl_Total.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Total.Text = "Total"
        Me.lbl_Total.Name = "lbl_Total"
        '
        'txtSalePrice
        '
        Me.txtSalePrice.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtSalePrice.Location = New System.Drawing.Point(125, 46)
        Me.txtSalePrice.Size = New System.Drawing.Size(220, 24)
        Me.txtSalePrice.ReadOnly = True
        Me.txtSalePrice.Name = "txtSalePrice"
        '
        'lbl_FirstPayValue
        '
        Me.lbl_FirstPayValue.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_FirstPayValue.Location = New System.Drawing.Point(10, 82)
        Me.lbl_FirstPayValue.Size = New System.Drawing.Size(110, 23)
        Me.lbl_FirstPayValue.Text = "First payment"
        Me.lbl_FirstPayValue.Name = "lbl_FirstPayValue"
        '
        'txtFirstPaid
        '
        Me.txtFirstPaid.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtFirstPaid.Location = New System.Drawing.Point(125, 80)
        Me.txtFirstPaid.Size = New System.Drawing.Size(220, 24)
        Me.txtFirstPaid.Name = "txtFirstPaid"
        '
        'lbl_PremiumCount
        '
        Me.lbl_PremiumCount.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_PremiumCount.Location = New System.Drawing.Point(10, 116)
        Me.lbl_PremiumCount.Size = New System.Drawing.Size(110, 23)
        Me.lbl_PremiumCount.Text = "Instalments"
        Me.lbl_PremiumCount.Name = "lbl_PremiumCount"
        '
        'txtPremiumCounts
        '
        Me.txtPremiumCounts.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtPremiumCounts.Location = New System.Drawing.Point(125, 114)
        Me.txtPremiumCounts.Size = New System.Drawing.Size(220, 24)
        Me.txtPremiumCounts.Name = "txtPremiumCounts"
        '
        'lbl_DatePermiums
        '
        Me.lbl_DatePermiums.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_DatePermiums.Location = New System.Drawing.Point(10, 150)
        Me.lbl_DatePermiums.Size = New System.Drawing.Size(110, 23)
        Me.lbl_DatePermiums.Text = "First date"
        Me.lbl_DatePermiums.Name = "lbl_DatePermiums"
        '
        'dtpPremiumDate
        '
        Me.dtpPremiumDate.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.dtpPremiumDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpPremiumDate.Location = New System.Drawing.Point(125, 148)
        Me.dtpPremiumDate.Size = New System.Drawing.Size(220, 24)
        Me.dtpPremiumDate.Name = "dtpPremiumDate"
        '
        'lbl_PremiumValue
        '
        Me.lbl_PremiumValue.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_PremiumValue.Location = New System.Drawing.Point(10, 184)
        Me.lbl_PremiumValue.Size = New System.Drawing.Size(110, 23)
        Me.lbl_PremiumValue.Text = "Instalment"
        Me.lbl_PremiumValue.Name = "lbl_PremiumValue"
        '
        'txtPremiumValue
        '
        Me.txtPremiumValue.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtPremiumValue.Location = New System.Drawing.Point(125, 182)
        Me.txtPremiumValue.Size = New System.Drawing.Size(220, 24)
        Me.txtPremiumValue.ReadOnly = True
        Me.txtPremiumValue.Name = "txtPremiumValue"
        '
        'gvPremiums
        '
        Me.gvPremiums.AllowUserToAddRows = False
        Me.gvPremiums.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvPremiums.Location = New System.Drawing.Point(10, 218)
        Me.gvPremiums.Size = New System.Drawing.Size(560, 200)
        Me.gvPremiums.ReadOnly = True
        Me.gvPremiums.Name = "gvPremiums"
        '
        'btn_Save
        '
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Save.Location = New System.Drawing.Point(365, 426)
        Me.btn_Save.Size = New System.Drawing.Size(100, 35)
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        Me.btn_Save.Name = "btn_Save"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(470, 426)
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.Name = "btn_Close"
        '
        'Frm_Premiums
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 470)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Instalments"
        Me.CancelButton = Me.btn_Close
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.gvPremiums)
        Me.Controls.Add(Me.txtPremiumValue)
        Me.Controls.Add(Me.lbl_PremiumValue)
        Me.Controls.Add(Me.dtpPremiumDate)
        Me.Controls.Add(Me.lbl_DatePermiums)
        Me.Controls.Add(Me.txtPremiumCounts)
        Me.Controls.Add(Me.lbl_PremiumCount)
        Me.Controls.Add(Me.txtFirstPaid)
        Me.Controls.Add(Me.lbl_FirstPayValue)
        Me.Controls.Add(Me.txtSalePrice)
        Me.Controls.Add(Me.lbl_Total)
        Me.Controls.Add(Me.cmbCustomer)
        Me.Controls.Add(Me.lbl_Customer)
        Me.Name = "Frm_Premiums"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_Customer As System.Windows.Forms.Label
    Friend WithEvents cmbCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Total As System.Windows.Forms.Label
    Friend WithEvents txtSalePrice As System.Windows.Forms.TextBox
    Friend WithEvents lbl_FirstPayValue As System.Windows.Forms.Label
    Friend WithEvents txtFirstPaid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_PremiumCount As System.Windows.Forms.Label
    Friend WithEvents txtPremiumCounts As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DatePermiums As System.Windows.Forms.Label
    Friend WithEvents dtpPremiumDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_PremiumValue As System.Windows.Forms.Label
    Friend WithEvents txtPremiumValue As System.Windows.Forms.TextBox
    Friend WithEvents gvPremiums As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
