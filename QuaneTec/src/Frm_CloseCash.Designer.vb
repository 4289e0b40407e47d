<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CloseCash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CloseCash))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_TotalVan = New System.Windows.Forms.Label()
        Me.lblTotalSystem = New System.Windows.Forms.Label()
        Me.lblTotalManual = New System.Windows.Forms.Label()
        Me.lbl_Total = New System.Windows.Forms.Label()
        Me.Gv_multiPayment = New System.Windows.Forms.DataGridView()
        Me.col_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PayTypeA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ManualCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_SystemCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Vanace = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_ = New System.Windows.Forms.Label()
        Me.lbl_oncl = New System.Windows.Forms.Label()
        Me.lbl_ON = New System.Windows.Forms.Label()
        Me.lbl_PosClo = New System.Windows.Forms.Label()
        Me.lbl_ClosingBy = New System.Windows.Forms.Label()
        Me.lbl_Opend = New System.Windows.Forms.Label()
        Me.lbl_location = New System.Windows.Forms.Label()
        Me.lbl_History = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Gv_multiPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_Cancel)
        Me.GroupBox1.Controls.Add(Me.btn_ok)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lbl_TotalVan)
        Me.GroupBox1.Controls.Add(Me.lblTotalSystem)
        Me.GroupBox1.Controls.Add(Me.lblTotalManual)
        Me.GroupBox1.Controls.Add(Me.lbl_Total)
        Me.GroupBox1.Controls.Add(Me.Gv_multiPayment)
        Me.GroupBox1.Controls.Add(Me.lbl_)
        Me.GroupBox1.Controls.Add(Me.lbl_oncl)
        Me.GroupBox1.Controls.Add(Me.lbl_ON)
        Me.GroupBox1.Controls.Add(Me.lbl_PosClo)
        Me.GroupBox1.Controls.Add(Me.lbl_ClosingBy)
        Me.GroupBox1.Controls.Add(Me.lbl_Opend)
        Me.GroupBox1.Controls.Add(Me.lbl_location)
        Me.GroupBox1.Controls.Add(Me.lbl_History)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(608, 544)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(39, 515)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_Cancel.TabIndex = 173
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(504, 515)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(75, 23)
        Me.btn_ok.TabIndex = 172
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(482, 468)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 16)
        Me.Label1.TabIndex = 171
        Me.Label1.Text = "20"
        '
        'lbl_TotalVan
        '
        Me.lbl_TotalVan.AutoSize = True
        Me.lbl_TotalVan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalVan.Location = New System.Drawing.Point(482, 468)
        Me.lbl_TotalVan.Name = "lbl_TotalVan"
        Me.lbl_TotalVan.Size = New System.Drawing.Size(0, 16)
        Me.lbl_TotalVan.TabIndex = 170
        '
        'lblTotalSystem
        '
        Me.lblTotalSystem.AutoSize = True
        Me.lblTotalSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSystem.Location = New System.Drawing.Point(368, 468)
        Me.lblTotalSystem.Name = "lblTotalSystem"
        Me.lblTotalSystem.Size = New System.Drawing.Size(29, 16)
        Me.lblTotalSystem.TabIndex = 169
        Me.lblTotalSystem.Text = "140"
        '
        'lblTotalManual
        '
        Me.lblTotalManual.AutoSize = True
        Me.lblTotalManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalManual.Location = New System.Drawing.Point(240, 468)
        Me.lblTotalManual.Name = "lblTotalManual"
        Me.lblTotalManual.Size = New System.Drawing.Size(29, 16)
        Me.lblTotalManual.TabIndex = 168
        Me.lblTotalManual.Text = "120"
        '
        'lbl_Total
        '
        Me.lbl_Total.AutoSize = True
        Me.lbl_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Total.Location = New System.Drawing.Point(156, 468)
        Me.lbl_Total.Name = "lbl_Total"
        Me.lbl_Total.Size = New System.Drawing.Size(45, 16)
        Me.lbl_Total.TabIndex = 167
        Me.lbl_Total.Text = "Total :"
        '
        'Gv_multiPayment
        '
        Me.Gv_multiPayment.AllowUserToAddRows = False
        Me.Gv_multiPayment.AllowUserToDeleteRows = False
        Me.Gv_multiPayment.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gv_multiPayment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Gv_multiPayment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Gv_multiPayment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Id, Me.col_PayTypeA, Me.col_ManualCount, Me.col_SystemCount, Me.Col_Vanace})
        Me.Gv_multiPayment.Location = New System.Drawing.Point(11, 176)
        Me.Gv_multiPayment.MultiSelect = False
        Me.Gv_multiPayment.Name = "Gv_multiPayment"
        Me.Gv_multiPayment.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gv_multiPayment.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Gv_multiPayment.RowHeadersWidth = 40
        Me.Gv_multiPayment.ShowCellErrors = False
        Me.Gv_multiPayment.Size = New System.Drawing.Size(568, 277)
        Me.Gv_multiPayment.TabIndex = 166
        '
        'col_Id
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col_Id.DefaultCellStyle = DataGridViewCellStyle3
        Me.col_Id.HeaderText = "ID"
        Me.col_Id.Name = "col_Id"
        Me.col_Id.Visible = False
        '
        'col_PayTypeA
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col_PayTypeA.DefaultCellStyle = DataGridViewCellStyle4
        Me.col_PayTypeA.HeaderText = "Payment Name"
        Me.col_PayTypeA.Name = "col_PayTypeA"
        Me.col_PayTypeA.ReadOnly = True
        Me.col_PayTypeA.Width = 180
        '
        'col_ManualCount
        '
        Me.col_ManualCount.FillWeight = 120.0!
        Me.col_ManualCount.HeaderText = "Manual Count"
        Me.col_ManualCount.Name = "col_ManualCount"
        Me.col_ManualCount.Width = 120
        '
        'col_SystemCount
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.col_SystemCount.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_SystemCount.HeaderText = "System Count"
        Me.col_SystemCount.Name = "col_SystemCount"
        Me.col_SystemCount.Width = 120
        '
        'Col_Vanace
        '
        Me.Col_Vanace.HeaderText = "Vanance"
        Me.Col_Vanace.Name = "Col_Vanace"
        '
        'lbl_
        '
        Me.lbl_.AutoSize = True
        Me.lbl_.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_.Location = New System.Drawing.Point(8, 154)
        Me.lbl_.Name = "lbl_"
        Me.lbl_.Size = New System.Drawing.Size(50, 16)
        Me.lbl_.TabIndex = 7
        Me.lbl_.Text = "History"
        '
        'lbl_oncl
        '
        Me.lbl_oncl.AutoSize = True
        Me.lbl_oncl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_oncl.Location = New System.Drawing.Point(371, 106)
        Me.lbl_oncl.Name = "lbl_oncl"
        Me.lbl_oncl.Size = New System.Drawing.Size(34, 16)
        Me.lbl_oncl.TabIndex = 6
        Me.lbl_oncl.Text = "ON :"
        '
        'lbl_ON
        '
        Me.lbl_ON.AutoSize = True
        Me.lbl_ON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ON.Location = New System.Drawing.Point(371, 76)
        Me.lbl_ON.Name = "lbl_ON"
        Me.lbl_ON.Size = New System.Drawing.Size(34, 16)
        Me.lbl_ON.TabIndex = 5
        Me.lbl_ON.Text = "ON :"
        '
        'lbl_PosClo
        '
        Me.lbl_PosClo.AutoSize = True
        Me.lbl_PosClo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PosClo.Location = New System.Drawing.Point(371, 44)
        Me.lbl_PosClo.Name = "lbl_PosClo"
        Me.lbl_PosClo.Size = New System.Drawing.Size(42, 16)
        Me.lbl_PosClo.TabIndex = 4
        Me.lbl_PosClo.Text = "POS :"
        '
        'lbl_ClosingBy
        '
        Me.lbl_ClosingBy.AutoSize = True
        Me.lbl_ClosingBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ClosingBy.Location = New System.Drawing.Point(8, 106)
        Me.lbl_ClosingBy.Name = "lbl_ClosingBy"
        Me.lbl_ClosingBy.Size = New System.Drawing.Size(80, 16)
        Me.lbl_ClosingBy.TabIndex = 3
        Me.lbl_ClosingBy.Text = "Closing by  :"
        '
        'lbl_Opend
        '
        Me.lbl_Opend.AutoSize = True
        Me.lbl_Opend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Opend.Location = New System.Drawing.Point(8, 76)
        Me.lbl_Opend.Name = "lbl_Opend"
        Me.lbl_Opend.Size = New System.Drawing.Size(73, 16)
        Me.lbl_Opend.TabIndex = 2
        Me.lbl_Opend.Text = "Opend by :"
        '
        'lbl_location
        '
        Me.lbl_location.AutoSize = True
        Me.lbl_location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_location.Location = New System.Drawing.Point(8, 44)
        Me.lbl_location.Name = "lbl_location"
        Me.lbl_location.Size = New System.Drawing.Size(65, 16)
        Me.lbl_location.TabIndex = 1
        Me.lbl_location.Text = "Location :"
        '
        'lbl_History
        '
        Me.lbl_History.AutoSize = True
        Me.lbl_History.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_History.Location = New System.Drawing.Point(8, 11)
        Me.lbl_History.Name = "lbl_History"
        Me.lbl_History.Size = New System.Drawing.Size(50, 16)
        Me.lbl_History.TabIndex = 0
        Me.lbl_History.Text = "History"
        '
        'Frm_CloseCash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 556)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Frm_CloseCash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Close Cash"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Gv_multiPayment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_History As System.Windows.Forms.Label
    Friend WithEvents lbl_oncl As System.Windows.Forms.Label
    Friend WithEvents lbl_ON As System.Windows.Forms.Label
    Friend WithEvents lbl_PosClo As System.Windows.Forms.Label
    Friend WithEvents lbl_ClosingBy As System.Windows.Forms.Label
    Friend WithEvents lbl_Opend As System.Windows.Forms.Label
    Friend WithEvents lbl_location As System.Windows.Forms.Label
    Friend WithEvents lbl_ As System.Windows.Forms.Label
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_TotalVan As System.Windows.Forms.Label
    Friend WithEvents lblTotalSystem As System.Windows.Forms.Label
    Friend WithEvents lblTotalManual As System.Windows.Forms.Label
    Friend WithEvents lbl_Total As System.Windows.Forms.Label
    Friend WithEvents Gv_multiPayment As System.Windows.Forms.DataGridView
    Friend WithEvents col_Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_PayTypeA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ManualCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_SystemCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Vanace As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
