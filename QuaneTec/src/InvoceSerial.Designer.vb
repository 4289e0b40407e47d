<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class InvoceSerial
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvoceSerial))
        Me.dsSerial = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.SerialNo = New System.Data.DataColumn()
        Me.InvoiceNo = New System.Data.DataColumn()
        Me.Fix = New System.Data.DataColumn()
        Me.Barcod = New System.Data.DataColumn()
        Me.gvSerial = New System.Windows.Forms.DataGridView()
        Me.gvSerialNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gvFix = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.txtSerialNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBarcod = New System.Windows.Forms.TextBox()
        CType(Me.dsSerial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSerial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsSerial
        '
        Me.dsSerial.DataSetName = "NewDataSet"
        Me.dsSerial.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.SerialNo, Me.InvoiceNo, Me.Fix, Me.Barcod})
        Me.DataTable1.TableName = "Table1"
        '
        'SerialNo
        '
        Me.SerialNo.Caption = "SerialNo"
        Me.SerialNo.ColumnName = "SerialNo"
        '
        'InvoiceNo
        '
        Me.InvoiceNo.Caption = "InvoiceNo"
        Me.InvoiceNo.ColumnName = "InvoiceNo"
        '
        'Fix
        '
        Me.Fix.Caption = "Fix"
        Me.Fix.ColumnName = "fix"
        Me.Fix.DataType = GetType(Short)
        '
        'Barcod
        '
        Me.Barcod.Caption = "Barcod"
        Me.Barcod.ColumnName = "Barcod"
        '
        'gvSerial
        '
        Me.gvSerial.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gvSerial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSerial.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.gvSerialNo, Me.gvFix})
        Me.gvSerial.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gvSerial.Location = New System.Drawing.Point(0, 64)
        Me.gvSerial.Name = "gvSerial"
        Me.gvSerial.Size = New System.Drawing.Size(284, 321)
        Me.gvSerial.TabIndex = 0
        '
        'gvSerialNo
        '
        Me.gvSerialNo.HeaderText = "Serial"
        Me.gvSerialNo.Name = "gvSerialNo"
        Me.gvSerialNo.Width = 170
        '
        'gvFix
        '
        Me.gvFix.HeaderText = "Check"
        Me.gvFix.Name = "gvFix"
        Me.gvFix.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvFix.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.gvFix.Width = 50
        '
        'txtSerialNo
        '
        Me.txtSerialNo.Location = New System.Drawing.Point(104, 38)
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.Size = New System.Drawing.Size(158, 20)
        Me.txtSerialNo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Serial :"
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(0, 385)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(284, 26)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Prodect No :"
        '
        'txtBarcod
        '
        Me.txtBarcod.Location = New System.Drawing.Point(104, 12)
        Me.txtBarcod.Name = "txtBarcod"
        Me.txtBarcod.Size = New System.Drawing.Size(158, 20)
        Me.txtBarcod.TabIndex = 4
        '
        'InvoceSerial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(284, 411)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtBarcod)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSerialNo)
        Me.Controls.Add(Me.gvSerial)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "InvoceSerial"
        Me.Text = "InvoceSerial"
        CType(Me.dsSerial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSerial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dsSerial As DataSet
    Friend WithEvents DataTable1 As DataTable
    Friend WithEvents SerialNo As DataColumn
    Friend WithEvents InvoiceNo As DataColumn
    Friend WithEvents gvSerial As DataGridView
    Friend WithEvents txtSerialNo As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Fix As DataColumn
    Friend WithEvents gvSerialNo As DataGridViewTextBoxColumn
    Friend WithEvents gvFix As DataGridViewCheckBoxColumn
    Friend WithEvents Barcod As DataColumn
    Friend WithEvents Label2 As Label
    Friend WithEvents txtBarcod As TextBox
End Class
