<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_Dispatch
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
        Me.lbl_Order = New System.Windows.Forms.Label()
        Me.gvOrders = New System.Windows.Forms.DataGridView()
        Me.lbl_Driver = New System.Windows.Forms.Label()
        Me.cmbDrivers = New System.Windows.Forms.ComboBox()
        Me.btnAssign = New System.Windows.Forms.Button()
        Me.gvDrivers = New System.Windows.Forms.DataGridView()
        Me.btn_Add = New System.Windows.Forms.Button()
        Me.btn_Refresh = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Order
        '
        Me.lbl_Order.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Order.Location = New System.Drawing.Point(8, 8)
        Me.lbl_Order.Size = New System.Drawing.Size(200, 23)
        Me.lbl_Order.Text = "Orders"
        Me.lbl_Order.Name = "lbl_Order"
        '
        'gvOrders
        '
        Me.gvOrders.AllowUserToAddRows = False
        Me.gvOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvOrders.Location = New System.Drawing.Point(8, 34)
        Me.gvOrders.Size = New System.Drawing.Size(520, 330)
        Me.gvOrders.ReadOnly = True
        Me.gvOrders.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvOrders.Name = "gvOrders"
        '
        'lbl_Driver
        '
        Me.lbl_Driver.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lbl_Driver.Location = New System.Drawing.Point(540, 8)
        Me.lbl_Driver.Size = New System.Drawing.Size(200, 23)
        Me.lbl_Driver.Text = "Drivers"
        Me.lbl_Driver.Name = "lbl_Driver"
        '
        'cmbDrivers
        '
        Me.cmbDrivers.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbDrivers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrivers.Location = New System.Drawing.Point(540, 34)
        Me.cmbDrivers.Size = New System.Drawing.Size(260, 24)
        Me.cmbDrivers.Name = "cmbDrivers"
        '
        'btnAssign
        '
        Me.btnAssign.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btnAssign.Location = New System.Drawing.Point(540, 66)
        Me.btnAssign.Size = New System.Drawing.Size(260, 35)
        Me.btnAssign.Text = "Assign"
        Me.btnAssign.UseVisualStyleBackColor = True
        Me.btnAssign.Name = "btnAssign"
        '
        'gvDrivers
        '
        Me.gvDrivers.AllowUserToAddRows = False
        Me.gvDrivers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvDrivers.Location = New System.Drawing.Point(540, 110)
        Me.gvDrivers.Size = New System.Drawing.Size(260, 254)
        Me.gvDrivers.ReadOnly = True
        Me.gvDrivers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvDrivers.Name = "gvDrivers"
        '
        'btn_Add
        '
        Me.btn_Add.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Add.Location = New System.Drawing.Point(480, 376)
        Me.btn_Add.Size = New System.Drawing.Size(100, 35)
        Me.btn_Add.Text = "Add"
        Me.btn_Add.UseVisualStyleBackColor = True
        Me.btn_Add.Name = "btn_Add"
        '
        'btn_Refresh
        '
        Me.btn_Refresh.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Refresh.Location = New System.Drawing.Point(590, 376)
        Me.btn_Refresh.Size = New System.Drawing.Size(100, 35)
        Me.btn_Refresh.Text = "Refresh"
        Me.btn_Refresh.UseVisualStyleBackColor = True
        Me.btn_Refresh.Name = "btn_Refresh"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(700, 376)
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.Text = "Exit"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.Name = "btn_Close"
        '
        'Frm_Dispatch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 420)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dispatch"
        Me.CancelButton = Me.btn_Close
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Refresh)
        Me.Controls.Add(Me.btn_Add)
        Me.Controls.Add(Me.gvDrivers)
        Me.Controls.Add(Me.btnAssign)
        Me.Controls.Add(Me.cmbDrivers)
        Me.Controls.Add(Me.lbl_Driver)
        Me.Controls.Add(Me.gvOrders)
        Me.Controls.Add(Me.lbl_Order)
        Me.Name = "Frm_Dispatch"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_Order As System.Windows.Forms.Label
    Friend WithEvents gvOrders As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Driver As System.Windows.Forms.Label
    Friend WithEvents cmbDrivers As System.Windows.Forms.ComboBox
    Friend WithEvents btnAssign As System.Windows.Forms.Button
    Friend WithEvents gvDrivers As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Add As System.Windows.Forms.Button
    Friend WithEvents btn_Refresh As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
