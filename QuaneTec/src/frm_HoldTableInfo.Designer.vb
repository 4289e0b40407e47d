<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_HoldTableInfo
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_HoldTableInfo))
        Me.GvHoldTableInfo = New System.Windows.Forms.DataGridView()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Col_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_TableNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ChairNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ImagePath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.GvHoldTableInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GvHoldTableInfo
        '
        Me.GvHoldTableInfo.AllowUserToAddRows = False
        Me.GvHoldTableInfo.AllowUserToDeleteRows = False
        Me.GvHoldTableInfo.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GvHoldTableInfo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GvHoldTableInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GvHoldTableInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Select, Me.Col_TableNo, Me.Col_ChairNo, Me.Col_ImagePath})
        Me.GvHoldTableInfo.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GvHoldTableInfo.DefaultCellStyle = DataGridViewCellStyle3
        Me.GvHoldTableInfo.Location = New System.Drawing.Point(27, 23)
        Me.GvHoldTableInfo.Name = "GvHoldTableInfo"
        Me.GvHoldTableInfo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GvHoldTableInfo.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GvHoldTableInfo.RowHeadersVisible = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.GvHoldTableInfo.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.GvHoldTableInfo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GvHoldTableInfo.Size = New System.Drawing.Size(700, 346)
        Me.GvHoldTableInfo.TabIndex = 264
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(322, 375)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(75, 23)
        Me.btn_save.TabIndex = 265
        Me.btn_save.Text = "save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(197, 375)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 266
        Me.Button1.Text = "Image Path"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Col_Select
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.NullValue = False
        Me.Col_Select.DefaultCellStyle = DataGridViewCellStyle4
        Me.Col_Select.FalseValue = "0"
        Me.Col_Select.HeaderText = ""
        Me.Col_Select.IndeterminateValue = "1"
        Me.Col_Select.Name = "Col_Select"
        Me.Col_Select.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_Select.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Col_Select.TrueValue = "1"
        Me.Col_Select.Width = 90
        '
        'Col_TableNo
        '
        Me.Col_TableNo.DataPropertyName = "TableNo"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_TableNo.DefaultCellStyle = DataGridViewCellStyle7
        Me.Col_TableNo.HeaderText = "TableNo"
        Me.Col_TableNo.Name = "Col_TableNo"
        Me.Col_TableNo.ReadOnly = True
        Me.Col_TableNo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_TableNo.ToolTipText = "Table Number"
        Me.Col_TableNo.Width = 140
        '
        'Col_ChairNo
        '
        Me.Col_ChairNo.DataPropertyName = "ChairNo"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Col_ChairNo.DefaultCellStyle = DataGridViewCellStyle5
        Me.Col_ChairNo.HeaderText = "Chair Number"
        Me.Col_ChairNo.Name = "Col_ChairNo"
        Me.Col_ChairNo.ToolTipText = "Chair Number"
        '
        'Col_ImagePath
        '
        Me.Col_ImagePath.DataPropertyName = "ImagePath"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle8.Format = "N3"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Col_ImagePath.DefaultCellStyle = DataGridViewCellStyle8
        Me.Col_ImagePath.HeaderText = "ImagePath"
        Me.Col_ImagePath.Name = "Col_ImagePath"
        Me.Col_ImagePath.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_ImagePath.ToolTipText = "Table Image "
        Me.Col_ImagePath.Width = 250
        '
        'frm_HoldTableInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(739, 410)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.GvHoldTableInfo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(832, 449)
        Me.Name = "frm_HoldTableInfo"
        Me.Text = "frm_HoldTableInfo"
        CType(Me.GvHoldTableInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GvHoldTableInfo As DataGridView
    Friend WithEvents btn_save As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Col_Select As DataGridViewCheckBoxColumn
    Friend WithEvents Col_TableNo As DataGridViewTextBoxColumn
    Friend WithEvents Col_ChairNo As DataGridViewTextBoxColumn
    Friend WithEvents Col_ImagePath As DataGridViewTextBoxColumn
End Class
