<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_AdditionalBarcode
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
        Me.gvAdditional = New System.Windows.Forms.DataGridView()
        Me.txtBarcod = New System.Windows.Forms.TextBox()
        Me.btn_addAddBarcode = New System.Windows.Forms.Button()
        Me.lbl_addBarcodeNum = New System.Windows.Forms.Label()
        Me.Btn_PayBack = New System.Windows.Forms.Button()
        Me.btn_RemoveRows = New System.Windows.Forms.Button()
        Me.Col_AdditionalBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gvAdditional, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvAdditional
        '
        Me.gvAdditional.AllowUserToAddRows = False
        Me.gvAdditional.AllowUserToResizeColumns = False
        Me.gvAdditional.AllowUserToResizeRows = False
        Me.gvAdditional.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvAdditional.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvAdditional.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvAdditional.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_AdditionalBarcode})
        Me.gvAdditional.Location = New System.Drawing.Point(0, 50)
        Me.gvAdditional.Name = "gvAdditional"
        Me.gvAdditional.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.gvAdditional.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvAdditional.Size = New System.Drawing.Size(361, 350)
        Me.gvAdditional.TabIndex = 8
        '
        'txtBarcod
        '
        Me.txtBarcod.Location = New System.Drawing.Point(107, 7)
        Me.txtBarcod.Name = "txtBarcod"
        Me.txtBarcod.Size = New System.Drawing.Size(196, 20)
        Me.txtBarcod.TabIndex = 7
        Me.txtBarcod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_addAddBarcode
        '
        Me.btn_addAddBarcode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_addAddBarcode.ImageKey = My.Resources.EnResources.SettingPrograme
        Me.btn_addAddBarcode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_addAddBarcode.Location = New System.Drawing.Point(12, 7)
        Me.btn_addAddBarcode.Name = "btn_addAddBarcode"
        Me.btn_addAddBarcode.Size = New System.Drawing.Size(85, 23)
        Me.btn_addAddBarcode.TabIndex = 10
        Me.btn_addAddBarcode.Text = "إضافة"
        Me.btn_addAddBarcode.UseVisualStyleBackColor = True
        '
        'lbl_addBarcodeNum
        '
        Me.lbl_addBarcodeNum.AutoSize = True
        Me.lbl_addBarcodeNum.ImageKey = My.Resources.EnResources.SettingPrograme
        Me.lbl_addBarcodeNum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_addBarcodeNum.Location = New System.Drawing.Point(309, 10)
        Me.lbl_addBarcodeNum.Name = "lbl_addBarcodeNum"
        Me.lbl_addBarcodeNum.Size = New System.Drawing.Size(53, 13)
        Me.lbl_addBarcodeNum.TabIndex = 9
        Me.lbl_addBarcodeNum.Text = "رقم الماده"
        Me.lbl_addBarcodeNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_PayBack
        '
        Me.Btn_PayBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Btn_PayBack.ImageKey = My.Resources.EnResources.SettingPrograme
        Me.Btn_PayBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Btn_PayBack.Location = New System.Drawing.Point(0, 400)
        Me.Btn_PayBack.Name = "Btn_PayBack"
        Me.Btn_PayBack.Size = New System.Drawing.Size(120, 40)
        Me.Btn_PayBack.TabIndex = 11
        Me.Btn_PayBack.Text = "رجوع"
        Me.Btn_PayBack.UseVisualStyleBackColor = True
        '
        'btn_RemoveRows
        '
        Me.btn_RemoveRows.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_RemoveRows.ImageKey = My.Resources.EnResources.SettingPrograme
        Me.btn_RemoveRows.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_RemoveRows.Location = New System.Drawing.Point(241, 400)
        Me.btn_RemoveRows.Name = "btn_RemoveRows"
        Me.btn_RemoveRows.Size = New System.Drawing.Size(120, 40)
        Me.btn_RemoveRows.TabIndex = 12
        Me.btn_RemoveRows.Text = "حذف"
        Me.btn_RemoveRows.UseVisualStyleBackColor = True
        '
        'Col_AdditionalBarcode
        '
        Me.Col_AdditionalBarcode.DataPropertyName = "none"
        Me.Col_AdditionalBarcode.HeaderText = "رقم الباركود الملحق"
        Me.Col_AdditionalBarcode.Name = "Col_AdditionalBarcode"
        Me.Col_AdditionalBarcode.ReadOnly = True
        Me.Col_AdditionalBarcode.ToolTipText = "Barcode"
        '
        'frm_AdditionalBarcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(361, 440)
        Me.Controls.Add(Me.btn_RemoveRows)
        Me.Controls.Add(Me.gvAdditional)
        Me.Controls.Add(Me.txtBarcod)
        Me.Controls.Add(Me.btn_addAddBarcode)
        Me.Controls.Add(Me.lbl_addBarcodeNum)
        Me.Controls.Add(Me.Btn_PayBack)
        Me.Name = "frm_AdditionalBarcode"
        Me.Text = "الباركود الإضافي"
        CType(Me.gvAdditional, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gvAdditional As DataGridView
    Friend WithEvents txtBarcod As TextBox
    Friend WithEvents btn_addAddBarcode As Button
    Friend WithEvents lbl_addBarcodeNum As Label
    Friend WithEvents Btn_PayBack As Button
    Friend WithEvents btn_RemoveRows As Button
    Friend WithEvents Col_AdditionalBarcode As DataGridViewTextBoxColumn
End Class
