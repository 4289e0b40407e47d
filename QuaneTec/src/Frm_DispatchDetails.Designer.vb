<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_DispatchDetails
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
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_DispatchDetails))
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gv_Items = New System.Windows.Forms.DataGridView()
        Me.lbl_sum = New System.Windows.Forms.Label()
        Me.lbl_material = New System.Windows.Forms.Label()
        Me.lbl_PaymentTypes = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_Phone = New System.Windows.Forms.Label()
        Me.lbl_CustomerName = New System.Windows.Forms.Label()
        Me.lbl_DAddress = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.lbl_RemindMe = New System.Windows.Forms.Label()
        Me.Gv_Remember = New System.Windows.Forms.DataGridView()
        Me.Col_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemNameA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_OrderNo = New System.Windows.Forms.Label()
        Me.Col_CurrentQnty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Item_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemNameD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PriceD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gv_Items, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Gv_Remember, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gv_Items)
        Me.GroupBox1.Controls.Add(Me.lbl_sum)
        Me.GroupBox1.Controls.Add(Me.lbl_material)
        Me.GroupBox1.Controls.Add(Me.lbl_PaymentTypes)
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'gv_Items
        '
        Me.gv_Items.AllowUserToAddRows = False
        Me.gv_Items.AllowUserToResizeColumns = False
        Me.gv_Items.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        Me.gv_Items.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.gv_Items.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gv_Items.BackgroundColor = System.Drawing.Color.White
        Me.gv_Items.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.gv_Items.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_Items.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.gv_Items.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_Items.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_CurrentQnty, Me.Col_Item_Barcode, Me.Col_ItemNameD, Me.Col_PriceD})
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_Items.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.gv_Items, "gv_Items")
        Me.gv_Items.Name = "gv_Items"
        Me.gv_Items.ReadOnly = True
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_Items.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.gv_Items.RowHeadersVisible = False
        Me.gv_Items.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.gv_Items.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.gv_Items.RowTemplate.Height = 35
        Me.gv_Items.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gv_Items.TabStop = False
        '
        'lbl_sum
        '
        Me.lbl_sum.BackColor = System.Drawing.SystemColors.ControlLight
        resources.ApplyResources(Me.lbl_sum, "lbl_sum")
        Me.lbl_sum.ForeColor = System.Drawing.Color.Red
        Me.lbl_sum.Name = "lbl_sum"
        '
        'lbl_material
        '
        Me.lbl_material.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.lbl_material, "lbl_material")
        Me.lbl_material.Name = "lbl_material"
        '
        'lbl_PaymentTypes
        '
        Me.lbl_PaymentTypes.BackColor = System.Drawing.SystemColors.ControlLight
        resources.ApplyResources(Me.lbl_PaymentTypes, "lbl_PaymentTypes")
        Me.lbl_PaymentTypes.Name = "lbl_PaymentTypes"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView1.RowTemplate.Height = 35
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "DriverName"
        Me.DataGridViewTextBoxColumn2.FillWeight = 47.41374!
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Cancel)
        Me.GroupBox2.Controls.Add(Me.lbl_RemindMe)
        Me.GroupBox2.Controls.Add(Me.Gv_Remember)
        Me.GroupBox2.Controls.Add(Me.lbl_OrderNo)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel1.Controls.Add(Me.lbl_Phone)
        Me.Panel1.Controls.Add(Me.lbl_CustomerName)
        Me.Panel1.Controls.Add(Me.lbl_DAddress)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'lbl_Phone
        '
        Me.lbl_Phone.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lbl_Phone, "lbl_Phone")
        Me.lbl_Phone.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_Phone.Name = "lbl_Phone"
        '
        'lbl_CustomerName
        '
        Me.lbl_CustomerName.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lbl_CustomerName, "lbl_CustomerName")
        Me.lbl_CustomerName.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_CustomerName.Name = "lbl_CustomerName"
        '
        'lbl_DAddress
        '
        Me.lbl_DAddress.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lbl_DAddress, "lbl_DAddress")
        Me.lbl_DAddress.ForeColor = System.Drawing.Color.Yellow
        Me.lbl_DAddress.Name = "lbl_DAddress"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Cancel, "Cancel")
        Me.Cancel.Name = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'lbl_RemindMe
        '
        Me.lbl_RemindMe.BackColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.lbl_RemindMe, "lbl_RemindMe")
        Me.lbl_RemindMe.ForeColor = System.Drawing.Color.Cornsilk
        Me.lbl_RemindMe.Name = "lbl_RemindMe"
        '
        'Gv_Remember
        '
        Me.Gv_Remember.AllowUserToAddRows = False
        Me.Gv_Remember.AllowUserToResizeColumns = False
        Me.Gv_Remember.AllowUserToResizeRows = False
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Yellow
        Me.Gv_Remember.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.Gv_Remember.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Gv_Remember.BackgroundColor = System.Drawing.Color.Red
        Me.Gv_Remember.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Gv_Remember.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gv_Remember.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.Gv_Remember.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Gv_Remember.ColumnHeadersVisible = False
        Me.Gv_Remember.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Barcode, Me.Col_ID1, Me.Col_ItemNameA})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Gv_Remember.DefaultCellStyle = DataGridViewCellStyle23
        resources.ApplyResources(Me.Gv_Remember, "Gv_Remember")
        Me.Gv_Remember.MultiSelect = False
        Me.Gv_Remember.Name = "Gv_Remember"
        Me.Gv_Remember.ReadOnly = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gv_Remember.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.Gv_Remember.RowHeadersVisible = False
        Me.Gv_Remember.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Yellow
        Me.Gv_Remember.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.Gv_Remember.RowTemplate.Height = 35
        Me.Gv_Remember.TabStop = False
        '
        'Col_Barcode
        '
        Me.Col_Barcode.DataPropertyName = "Item_Barcode"
        resources.ApplyResources(Me.Col_Barcode, "Col_Barcode")
        Me.Col_Barcode.Name = "Col_Barcode"
        Me.Col_Barcode.ReadOnly = True
        '
        'Col_ID1
        '
        Me.Col_ID1.DataPropertyName = "ID"
        Me.Col_ID1.FillWeight = 10.0!
        resources.ApplyResources(Me.Col_ID1, "Col_ID1")
        Me.Col_ID1.Name = "Col_ID1"
        Me.Col_ID1.ReadOnly = True
        '
        'Col_ItemNameA
        '
        Me.Col_ItemNameA.DataPropertyName = "ItemName"
        Me.Col_ItemNameA.FillWeight = 47.41374!
        resources.ApplyResources(Me.Col_ItemNameA, "Col_ItemNameA")
        Me.Col_ItemNameA.Name = "Col_ItemNameA"
        Me.Col_ItemNameA.ReadOnly = True
        '
        'lbl_OrderNo
        '
        Me.lbl_OrderNo.BackColor = System.Drawing.Color.OliveDrab
        resources.ApplyResources(Me.lbl_OrderNo, "lbl_OrderNo")
        Me.lbl_OrderNo.ForeColor = System.Drawing.Color.White
        Me.lbl_OrderNo.Name = "lbl_OrderNo"
        '
        'Col_CurrentQnty
        '
        Me.Col_CurrentQnty.DataPropertyName = "ID"
        Me.Col_CurrentQnty.FillWeight = 25.0!
        resources.ApplyResources(Me.Col_CurrentQnty, "Col_CurrentQnty")
        Me.Col_CurrentQnty.Name = "Col_CurrentQnty"
        Me.Col_CurrentQnty.ReadOnly = True
        '
        'Col_Item_Barcode
        '
        Me.Col_Item_Barcode.DataPropertyName = "Item_Barcode"
        resources.ApplyResources(Me.Col_Item_Barcode, "Col_Item_Barcode")
        Me.Col_Item_Barcode.Name = "Col_Item_Barcode"
        Me.Col_Item_Barcode.ReadOnly = True
        '
        'Col_ItemNameD
        '
        Me.Col_ItemNameD.DataPropertyName = "ItemName"
        Me.Col_ItemNameD.FillWeight = 170.0!
        resources.ApplyResources(Me.Col_ItemNameD, "Col_ItemNameD")
        Me.Col_ItemNameD.Name = "Col_ItemNameD"
        Me.Col_ItemNameD.ReadOnly = True
        '
        'Col_PriceD
        '
        Me.Col_PriceD.DataPropertyName = "Price"
        DataGridViewCellStyle20.Format = "N3"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.Col_PriceD.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.Col_PriceD, "Col_PriceD")
        Me.Col_PriceD.Name = "Col_PriceD"
        Me.Col_PriceD.ReadOnly = True
        '
        'Frm_DispatchDetails
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_DispatchDetails"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.gv_Items, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.Gv_Remember, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Public WithEvents gv_Items As DataGridView
    Friend WithEvents lbl_material As Label
    Friend WithEvents lbl_PaymentTypes As Label
    Public WithEvents DataGridView1 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents lbl_RemindMe As Label
    Public WithEvents Gv_Remember As DataGridView
    Friend WithEvents lbl_OrderNo As Label
    Friend WithEvents Col_Barcode As DataGridViewTextBoxColumn
    Friend WithEvents Col_ID1 As DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemNameA As DataGridViewTextBoxColumn
    Friend WithEvents lbl_sum As Label
    Friend WithEvents Cancel As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lbl_Phone As Label
    Friend WithEvents lbl_CustomerName As Label
    Friend WithEvents lbl_DAddress As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Col_CurrentQnty As DataGridViewTextBoxColumn
    Friend WithEvents Col_Item_Barcode As DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemNameD As DataGridViewTextBoxColumn
    Friend WithEvents Col_PriceD As DataGridViewTextBoxColumn
End Class
