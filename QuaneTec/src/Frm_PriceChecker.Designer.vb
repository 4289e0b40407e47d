<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_PriceChecker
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
        Me.lbl_Barcode = New System.Windows.Forms.Label()
        Me.tbBarCode = New System.Windows.Forms.TextBox()
        Me.lbl_ItemName = New System.Windows.Forms.Label()
        Me.txtItemName = New System.Windows.Forms.TextBox()
        Me.lbl_Price = New System.Windows.Forms.Label()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Barcode
        '
        Me.lbl_Barcode.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Barcode.Location = New System.Drawing.Point(10, 14)
        Me.lbl_Barcode.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Barcode.Text = "Barcode"
        Me.lbl_Barcode.Name = "lbl_Barcode"
        '
        'tbBarCode
        '
        Me.tbBarCode.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.tbBarCode.Location = New System.Drawing.Point(125, 12)
        Me.tbBarCode.Size = New System.Drawing.Size(220, 24)
        Me.tbBarCode.Name = "tbBarCode"
        '
        'lbl_ItemName
        '
        Me.lbl_ItemName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_ItemName.Location = New System.Drawing.Point(10, 48)
        Me.lbl_ItemName.Size = New System.Drawing.Size(110, 23)
        Me.lbl_ItemName.Text = "Item"
        Me.lbl_ItemName.Name = "lbl_ItemName"
        '
        'txtItemName
        '
        Me.txtItemName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtItemName.Location = New System.Drawing.Point(125, 46)
        Me.txtItemName.Size = New System.Drawing.Size(220, 24)
        Me.txtItemName.ReadOnly = True
        Me.txtItemName.Name = "txtItemName"
        '
        'lbl_Price
        '
        Me.lbl_Price.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Price.Location = New System.Drawing.Point(10, 82)
        Me.lbl_Price.Size = New System.Drawing.Size(110, 23)
        Me.lbl_Price.Text = "Price"
        Me.lbl_Price.Name = "lbl_Price"
        '
        'txtPrice
        '
        Me.txtPrice.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtPrice.Location = New System.Drawing.Point(125, 80)
        Me.txtPrice.Size = New System.Drawing.Size(220, 24)
        Me.txtPrice.ReadOnly = True
        Me.txtPrice.Name = "txtPrice"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(235, 110)
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.Name = "btn_Close"
        '
        'Frm_PriceChecker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 155)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Price Checker"
        Me.CancelButton = Me.btn_Close
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.lbl_Price)
        Me.Controls.Add(Me.txtItemName)
        Me.Controls.Add(Me.lbl_ItemName)
        Me.Controls.Add(Me.tbBarCode)
        Me.Controls.Add(Me.lbl_Barcode)
        Me.Name = "Frm_PriceChecker"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_Barcode As System.Windows.Forms.Label
    Friend WithEvents tbBarCode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ItemName As System.Windows.Forms.Label
    Friend WithEvents txtItemName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Price As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
