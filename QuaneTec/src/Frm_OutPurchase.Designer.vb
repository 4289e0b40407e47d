<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_OutPurchase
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
        Me.lbl_Shipping = New System.Windows.Forms.Label()
        Me.txtShipping = New System.Windows.Forms.TextBox()
        Me.lbl_Insurance = New System.Windows.Forms.Label()
        Me.txtInsurance = New System.Windows.Forms.TextBox()
        Me.lbl_Customsfees = New System.Windows.Forms.Label()
        Me.txtCustomsfees = New System.Windows.Forms.TextBox()
        Me.lbl_Clearance = New System.Windows.Forms.Label()
        Me.txtClearance = New System.Windows.Forms.TextBox()
        Me.lbl_Transportation = New System.Windows.Forms.Label()
        Me.txtTransportation = New System.Windows.Forms.TextBox()
        Me.lblWorkers = New System.Windows.Forms.Label()
        Me.txtWorkers = New System.Windows.Forms.TextBox()
        Me.lbl_Tax = New System.Windows.Forms.Label()
        Me.txtTax = New System.Windows.Forms.TextBox()
        Me.lblStorage = New System.Windows.Forms.Label()
        Me.txtStorage = New System.Windows.Forms.TextBox()
        Me.lblSortedBy = New System.Windows.Forms.Label()
        Me.cmbSortedBy = New System.Windows.Forms.ComboBox()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Shipping
        '
        Me.lbl_Shipping.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Shipping.Location = New System.Drawing.Point(10, 14)
        Me.lbl_Shipping.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Shipping.Text = "Shipping"
        Me.lbl_Shipping.Name = "lbl_Shipping"
        '
        'txtShipping
        '
        Me.txtShipping.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtShipping.Location = New System.Drawing.Point(125, 12)
        Me.txtShipping.Size = New System.Drawing.Size(220, 24)
        Me.txtShipping.Name = "txtShipping"
        '
        'lbl_Insurance
        '
        Me.lbl_Insurance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Insurance.Location = New System.Drawing.Point(10, 48)
        Me.lbl_Insurance.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Insurance.Text = "Insurance"
        Me.lbl_Insurance.Name = "lbl_Insurance"
        '
        'txtInsurance
        '
        Me.txtInsurance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtInsurance.Location = New System.Drawing.Point(125, 46)
        Me.txtInsurance.Size = New System.Drawing.Size(220, 24)
        Me.txtInsurance.Name = "txtInsurance"
        '
        'lbl_Customsfees
        '
        Me.lbl_Customsfees.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Customsfees.Location = New System.Drawing.Point(10, 82)
        Me.lbl_Customsfees.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Customsfees.Text = "Customsfees"
        Me.lbl_Customsfees.Name = "lbl_Customsfees"
        '
        'txtCustomsfees
        '
        Me.txtCustomsfees.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtCustomsfees.Location = New System.Drawing.Point(125, 80)
        Me.txtCustomsfees.Size = New System.Drawing.Size(220, 24)
        Me.txtCustomsfees.Name = "txtCustomsfees"
        '
        'lbl_Clearance
        '
        Me.lbl_Clearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Clearance.Location = New System.Drawing.Point(10, 116)
        Me.lbl_Clearance.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Clearance.Text = "Clearance"
        Me.lbl_Clearance.Name = "lbl_Clearance"
        '
        'txtClearance
        '
        Me.txtClearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtClearance.Location = New System.Drawing.Point(125, 114)
        Me.txtClearance.Size = New System.Drawing.Size(220, 24)
        Me.txtClearance.Name = "txtClearance"
        '
        'lbl_Transportation
        '
        Me.lbl_Transportation.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Transportation.Location = New System.Drawing.Point(10, 150)
        Me.lbl_Transportation.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Transportation.Text = "Transportation"
        Me.lbl_Transportation.Name = "lbl_Transportation"
        '
        'txtTransportation
        '
        Me.txtTransportation.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtTransportation.Location = New System.Drawing.Point(125, 148)
        Me.txtTransportation.Size = New System.Drawing.Size(220, 24)
        Me.txtTransportation.Name = "txtTransportation"
        '
        'lblWorkers
        '
        Me.lblWorkers.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblWorkers.Location = New System.Drawing.Point(10, 184)
        Me.lblWorkers.Size = New System.Drawing.Size(110, 23)
        Me.lblWorkers.Text = "Workers"
        Me.lblWorkers.Name = "lblWorkers"
        '
        'txtWorkers
        '
        Me.txtWorkers.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtWorkers.Location = New System.Drawing.Point(125, 182)
        Me.txtWorkers.Size = New System.Drawing.Size(220, 24)
        Me.txtWorkers.Name = "txtWorkers"
        '
        'lbl_Tax
        '
        Me.lbl_Tax.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Tax.Location = New System.Drawing.Point(10, 218)
        Me.lbl_Tax.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Tax.Text = "Tax"
        Me.lbl_Tax.Name = "lbl_Tax"
        '
        'txtTax
        '
        Me.txtTax.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtTax.Location = New System.Drawing.Point(125, 216)
        Me.txtTax.Size = New System.Drawing.Size(220, 24)
        Me.txtTax.Name = "txtTax"
        '
        'lblStorage
        '
        Me.lblStorage.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblStorage.Location = New System.Drawing.Point(10, 252)
        Me.lblStorage.Size = New System.Drawing.Size(110, 23)
        Me.lblStorage.Text = "Storage"
        Me.lblStorage.Name = "lblStorage"
        '
        'txtStorage
        '
        Me.txtStorage.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtStorage.Location = New System.Drawing.Point(125, 250)
        Me.txtStorage.Size = New System.Drawing.Size(220, 24)
        Me.txtStorage.Name = "txtStorage"
        '
        'lblSortedBy
        '
        Me.lblSortedBy.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblSortedBy.Location = New System.Drawing.Point(10, 286)
        Me.lblSortedBy.Size = New System.Drawing.Size(110, 23)
        Me.lblSortedBy.Text = "Spread by"
        Me.lblSortedBy.Name = "lblSortedBy"
        '
        'cmbSortedBy
        '
        Me.cmbSortedBy.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbSortedBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortedBy.Location = New System.Drawing.Point(125, 284)
        Me.cmbSortedBy.Size = New System.Drawing.Size(220, 24)
        Me.cmbSortedBy.Name = "cmbSortedBy"
        '
        'btn_Save
        '
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Save.Location = New System.Drawing.Point(125, 320)
        Me.btn_Save.Size = New System.Drawing.Size(100, 35)
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        Me.btn_Save.Name = "btn_Save"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(230, 320)
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.Name = "btn_Close"
        '
        'Frm_OutPurchase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 365)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Expenses"
        Me.CancelButton = Me.btn_Close
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.cmbSortedBy)
        Me.Controls.Add(Me.lblSortedBy)
        Me.Controls.Add(Me.txtStorage)
        Me.Controls.Add(Me.lblStorage)
        Me.Controls.Add(Me.txtTax)
        Me.Controls.Add(Me.lbl_Tax)
        Me.Controls.Add(Me.txtWorkers)
        Me.Controls.Add(Me.lblWorkers)
        Me.Controls.Add(Me.txtTransportation)
        Me.Controls.Add(Me.lbl_Transportation)
        Me.Controls.Add(Me.txtClearance)
        Me.Controls.Add(Me.lbl_Clearance)
        Me.Controls.Add(Me.txtCustomsfees)
        Me.Controls.Add(Me.lbl_Customsfees)
        Me.Controls.Add(Me.txtInsurance)
        Me.Controls.Add(Me.lbl_Insurance)
        Me.Controls.Add(Me.txtShipping)
        Me.Controls.Add(Me.lbl_Shipping)
        Me.Name = "Frm_OutPurchase"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_Shipping As System.Windows.Forms.Label
    Friend WithEvents txtShipping As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Insurance As System.Windows.Forms.Label
    Friend WithEvents txtInsurance As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Customsfees As System.Windows.Forms.Label
    Friend WithEvents txtCustomsfees As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Clearance As System.Windows.Forms.Label
    Friend WithEvents txtClearance As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Transportation As System.Windows.Forms.Label
    Friend WithEvents txtTransportation As System.Windows.Forms.TextBox
    Friend WithEvents lblWorkers As System.Windows.Forms.Label
    Friend WithEvents txtWorkers As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tax As System.Windows.Forms.Label
    Friend WithEvents txtTax As System.Windows.Forms.TextBox
    Friend WithEvents lblStorage As System.Windows.Forms.Label
    Friend WithEvents txtStorage As System.Windows.Forms.TextBox
    Friend WithEvents lblSortedBy As System.Windows.Forms.Label
    Friend WithEvents cmbSortedBy As System.Windows.Forms.ComboBox
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
