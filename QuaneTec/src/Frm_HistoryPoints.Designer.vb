<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HistoryPoints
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_HistoryPoints))
        Me.dgv_TransactionPoints = New System.Windows.Forms.DataGridView()
        Me.Trans_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PointsCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PointsValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TransactionType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TransactionDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UserId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BranshId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Count = New System.Windows.Forms.Label()
        Me.TotalPointCount = New System.Windows.Forms.Label()
        Me.lbl_TotalPointCount = New System.Windows.Forms.Label()
        Me.PointValue = New System.Windows.Forms.Label()
        Me.lbl_TotalPointsValue = New System.Windows.Forms.Label()
        Me.Btn_Repair = New System.Windows.Forms.Button()
        CType(Me.dgv_TransactionPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv_TransactionPoints
        '
        Me.dgv_TransactionPoints.AllowUserToAddRows = False
        Me.dgv_TransactionPoints.AllowUserToDeleteRows = False
        Me.dgv_TransactionPoints.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_TransactionPoints.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Trans_Id, Me.PointsCount, Me.PointsValue, Me.TransactionType, Me.TransactionDate, Me.UserId, Me.CompId, Me.BranshId})
        Me.dgv_TransactionPoints.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_TransactionPoints.Location = New System.Drawing.Point(3, 16)
        Me.dgv_TransactionPoints.Name = "dgv_TransactionPoints"
        Me.dgv_TransactionPoints.ReadOnly = True
        Me.dgv_TransactionPoints.Size = New System.Drawing.Size(636, 373)
        Me.dgv_TransactionPoints.TabIndex = 0
        '
        'Trans_Id
        '
        Me.Trans_Id.HeaderText = "Trans No"
        Me.Trans_Id.Name = "Trans_Id"
        Me.Trans_Id.ReadOnly = True
        Me.Trans_Id.Visible = False
        Me.Trans_Id.Width = 80
        '
        'PointsCount
        '
        Me.PointsCount.HeaderText = "PointsCount"
        Me.PointsCount.Name = "PointsCount"
        Me.PointsCount.ReadOnly = True
        Me.PointsCount.Visible = False
        '
        'PointsValue
        '
        Me.PointsValue.HeaderText = "Points Value"
        Me.PointsValue.Name = "PointsValue"
        Me.PointsValue.ReadOnly = True
        Me.PointsValue.Visible = False
        Me.PointsValue.Width = 150
        '
        'TransactionType
        '
        Me.TransactionType.HeaderText = "Transaction Type"
        Me.TransactionType.Name = "TransactionType"
        Me.TransactionType.ReadOnly = True
        Me.TransactionType.Visible = False
        '
        'TransactionDate
        '
        Me.TransactionDate.HeaderText = "Transaction Date"
        Me.TransactionDate.Name = "TransactionDate"
        Me.TransactionDate.ReadOnly = True
        Me.TransactionDate.Visible = False
        Me.TransactionDate.Width = 325
        '
        'UserId
        '
        Me.UserId.HeaderText = "User"
        Me.UserId.Name = "UserId"
        Me.UserId.ReadOnly = True
        Me.UserId.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UserId.Visible = False
        Me.UserId.Width = 110
        '
        'CompId
        '
        Me.CompId.HeaderText = "Comp Id"
        Me.CompId.Name = "CompId"
        Me.CompId.ReadOnly = True
        Me.CompId.Visible = False
        '
        'BranshId
        '
        Me.BranshId.HeaderText = "Bransh Id"
        Me.BranshId.Name = "BranshId"
        Me.BranshId.ReadOnly = True
        Me.BranshId.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgv_TransactionPoints)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(642, 392)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Btn_Repair)
        Me.GroupBox2.Controls.Add(Me.Count)
        Me.GroupBox2.Controls.Add(Me.TotalPointCount)
        Me.GroupBox2.Controls.Add(Me.lbl_TotalPointCount)
        Me.GroupBox2.Controls.Add(Me.PointValue)
        Me.GroupBox2.Controls.Add(Me.lbl_TotalPointsValue)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Location = New System.Drawing.Point(0, 392)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(642, 39)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'Count
        '
        Me.Count.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Count.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Count.Location = New System.Drawing.Point(4, 12)
        Me.Count.Name = "Count"
        Me.Count.Size = New System.Drawing.Size(38, 20)
        Me.Count.TabIndex = 1111111155
        Me.Count.Text = "0"
        Me.Count.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TotalPointCount
        '
        Me.TotalPointCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TotalPointCount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TotalPointCount.Location = New System.Drawing.Point(172, 12)
        Me.TotalPointCount.Name = "TotalPointCount"
        Me.TotalPointCount.Size = New System.Drawing.Size(123, 20)
        Me.TotalPointCount.TabIndex = 1111111154
        Me.TotalPointCount.Text = "0"
        Me.TotalPointCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TotalPointCount
        '
        Me.lbl_TotalPointCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_TotalPointCount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_TotalPointCount.Location = New System.Drawing.Point(49, 12)
        Me.lbl_TotalPointCount.Name = "lbl_TotalPointCount"
        Me.lbl_TotalPointCount.Size = New System.Drawing.Size(123, 20)
        Me.lbl_TotalPointCount.TabIndex = 1111111153
        Me.lbl_TotalPointCount.Text = "Total Points Count"
        Me.lbl_TotalPointCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PointValue
        '
        Me.PointValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.PointValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PointValue.Location = New System.Drawing.Point(435, 12)
        Me.PointValue.Name = "PointValue"
        Me.PointValue.Size = New System.Drawing.Size(116, 20)
        Me.PointValue.TabIndex = 1111111152
        Me.PointValue.Text = "0"
        Me.PointValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_TotalPointsValue
        '
        Me.lbl_TotalPointsValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_TotalPointsValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_TotalPointsValue.Location = New System.Drawing.Point(306, 12)
        Me.lbl_TotalPointsValue.Name = "lbl_TotalPointsValue"
        Me.lbl_TotalPointsValue.Size = New System.Drawing.Size(123, 20)
        Me.lbl_TotalPointsValue.TabIndex = 1111111151
        Me.lbl_TotalPointsValue.Text = "Total Points Value"
        Me.lbl_TotalPointsValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn_Repair
        '
        Me.Btn_Repair.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        Me.Btn_Repair.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Btn_Repair.Location = New System.Drawing.Point(557, 11)
        Me.Btn_Repair.Name = "Btn_Repair"
        Me.Btn_Repair.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Repair.TabIndex = 1111111156
        Me.Btn_Repair.Text = "Repair"
        Me.Btn_Repair.UseVisualStyleBackColor = True
        '
        'Frm_HistoryPoints
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 431)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_HistoryPoints"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "History of Points"
        CType(Me.dgv_TransactionPoints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgv_TransactionPoints As DataGridView
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lbl_TotalPointsValue As Label
    Friend WithEvents PointValue As Label
    Friend WithEvents TotalPointCount As Label
    Friend WithEvents lbl_TotalPointCount As Label
    Friend WithEvents Trans_Id As DataGridViewTextBoxColumn
    Friend WithEvents PointsCount As DataGridViewTextBoxColumn
    Friend WithEvents PointsValue As DataGridViewTextBoxColumn
    Friend WithEvents TransactionType As DataGridViewTextBoxColumn
    Friend WithEvents TransactionDate As DataGridViewTextBoxColumn
    Friend WithEvents UserId As DataGridViewTextBoxColumn
    Friend WithEvents CompId As DataGridViewTextBoxColumn
    Friend WithEvents BranshId As DataGridViewTextBoxColumn
    Friend WithEvents Count As Label
    Friend WithEvents Btn_Repair As Button
End Class
