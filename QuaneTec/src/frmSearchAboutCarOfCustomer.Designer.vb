<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchAboutCarOfCustomer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchAboutCarOfCustomer))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_welcome = New System.Windows.Forms.Label()
        Me.lbl_NoteTitle = New System.Windows.Forms.Label()
        Me.txt_carno = New System.Windows.Forms.TextBox()
        Me.lbl_carno = New System.Windows.Forms.Label()
        Me.Txt_Distance = New System.Windows.Forms.TextBox()
        Me.Lbl_Distance = New System.Windows.Forms.Label()
        Me.Txt_CarOdometer = New System.Windows.Forms.TextBox()
        Me.Lbl_PrevCounteer = New System.Windows.Forms.Label()
        Me.Txt_CurrentCounter = New System.Windows.Forms.TextBox()
        Me.Lbl_CurrentCounter = New System.Windows.Forms.Label()
        Me.cmbCustomerName = New System.Windows.Forms.ComboBox()
        Me.btnGetSelected = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GridVeiwInfo = New System.Windows.Forms.DataGridView()
        Me.gvItemInformationByName = New System.Windows.Forms.DataGridView()
        Me.Cust_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CarImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Col_CustCarNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CreateDateCar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CarTypeCar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CarOdometer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cust_CarNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CatName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ProductNameCar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CarQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CarDate1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PrevMeter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ValidPeriod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Remaining = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Time1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ColImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.GridVeiwInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvItemInformationByName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.lbl_welcome)
        Me.Panel1.Controls.Add(Me.lbl_NoteTitle)
        Me.Panel1.Controls.Add(Me.txt_carno)
        Me.Panel1.Controls.Add(Me.lbl_carno)
        Me.Panel1.Controls.Add(Me.Txt_Distance)
        Me.Panel1.Controls.Add(Me.Lbl_Distance)
        Me.Panel1.Controls.Add(Me.Txt_CarOdometer)
        Me.Panel1.Controls.Add(Me.Lbl_PrevCounteer)
        Me.Panel1.Controls.Add(Me.Txt_CurrentCounter)
        Me.Panel1.Controls.Add(Me.Lbl_CurrentCounter)
        Me.Panel1.Controls.Add(Me.cmbCustomerName)
        Me.Panel1.Controls.Add(Me.btnGetSelected)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Name = "Panel1"
        '
        'lbl_welcome
        '
        resources.ApplyResources(Me.lbl_welcome, "lbl_welcome")
        Me.lbl_welcome.Name = "lbl_welcome"
        '
        'lbl_NoteTitle
        '
        resources.ApplyResources(Me.lbl_NoteTitle, "lbl_NoteTitle")
        Me.lbl_NoteTitle.Name = "lbl_NoteTitle"
        '
        'txt_carno
        '
        resources.ApplyResources(Me.txt_carno, "txt_carno")
        Me.txt_carno.Name = "txt_carno"
        '
        'lbl_carno
        '
        resources.ApplyResources(Me.lbl_carno, "lbl_carno")
        Me.lbl_carno.Name = "lbl_carno"
        '
        'Txt_Distance
        '
        resources.ApplyResources(Me.Txt_Distance, "Txt_Distance")
        Me.Txt_Distance.Name = "Txt_Distance"
        Me.Txt_Distance.TabStop = False
        '
        'Lbl_Distance
        '
        resources.ApplyResources(Me.Lbl_Distance, "Lbl_Distance")
        Me.Lbl_Distance.Name = "Lbl_Distance"
        '
        'Txt_CarOdometer
        '
        resources.ApplyResources(Me.Txt_CarOdometer, "Txt_CarOdometer")
        Me.Txt_CarOdometer.Name = "Txt_CarOdometer"
        Me.Txt_CarOdometer.TabStop = False
        '
        'Lbl_PrevCounteer
        '
        resources.ApplyResources(Me.Lbl_PrevCounteer, "Lbl_PrevCounteer")
        Me.Lbl_PrevCounteer.Name = "Lbl_PrevCounteer"
        '
        'Txt_CurrentCounter
        '
        resources.ApplyResources(Me.Txt_CurrentCounter, "Txt_CurrentCounter")
        Me.Txt_CurrentCounter.Name = "Txt_CurrentCounter"
        '
        'Lbl_CurrentCounter
        '
        resources.ApplyResources(Me.Lbl_CurrentCounter, "Lbl_CurrentCounter")
        Me.Lbl_CurrentCounter.Name = "Lbl_CurrentCounter"
        '
        'cmbCustomerName
        '
        resources.ApplyResources(Me.cmbCustomerName, "cmbCustomerName")
        Me.cmbCustomerName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomerName.FormattingEnabled = True
        Me.cmbCustomerName.Name = "cmbCustomerName"
        Me.cmbCustomerName.TabStop = False
        '
        'btnGetSelected
        '
        resources.ApplyResources(Me.btnGetSelected, "btnGetSelected")
        Me.btnGetSelected.BackColor = System.Drawing.SystemColors.Control
        Me.btnGetSelected.ForeColor = System.Drawing.Color.Black
        Me.btnGetSelected.Name = "btnGetSelected"
        Me.btnGetSelected.TabStop = False
        Me.btnGetSelected.Tag = ""
        Me.btnGetSelected.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.search
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GridVeiwInfo, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.gvItemInformationByName, 0, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'GridVeiwInfo
        '
        resources.ApplyResources(Me.GridVeiwInfo, "GridVeiwInfo")
        Me.GridVeiwInfo.AllowUserToAddRows = False
        Me.GridVeiwInfo.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridVeiwInfo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridVeiwInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridVeiwInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Col_CatName, Me.Col_ProductNameCar, Me.Col_CarQty, Me.Col_CarDate1, Me.Col_PrevMeter, Me.Col_ValidPeriod, Me.Col_Remaining, Me.Col_Time1, Me.Col_ColImage})
        Me.GridVeiwInfo.MultiSelect = False
        Me.GridVeiwInfo.Name = "GridVeiwInfo"
        Me.GridVeiwInfo.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridVeiwInfo.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridVeiwInfo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridVeiwInfo.RowTemplate.Height = 100
        Me.GridVeiwInfo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'gvItemInformationByName
        '
        resources.ApplyResources(Me.gvItemInformationByName, "gvItemInformationByName")
        Me.gvItemInformationByName.AllowUserToAddRows = False
        Me.gvItemInformationByName.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvItemInformationByName.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gvItemInformationByName.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cust_ID, Me.DataGridViewTextBoxColumn2, Me.Col_CarImage, Me.Col_CustCarNo, Me.Col_CreateDateCar, Me.Col_CarTypeCar, Me.Col_CarOdometer, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.Cust_CarNumber})
        Me.gvItemInformationByName.MultiSelect = False
        Me.gvItemInformationByName.Name = "gvItemInformationByName"
        Me.gvItemInformationByName.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvItemInformationByName.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gvItemInformationByName.RowTemplate.Height = 100
        Me.gvItemInformationByName.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'Cust_ID
        '
        Me.Cust_ID.DataPropertyName = "col_Cust_ID"
        resources.ApplyResources(Me.Cust_ID, "Cust_ID")
        Me.Cust_ID.Name = "Cust_ID"
        Me.Cust_ID.ReadOnly = True
        Me.Cust_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cust_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CarOdometer"
        DataGridViewCellStyle5.Format = "N3"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_CarImage
        '
        Me.Col_CarImage.DataPropertyName = "CarImage"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 22.75!)
        DataGridViewCellStyle6.NullValue = resources.GetObject("DataGridViewCellStyle14.NullValue")
        Me.Col_CarImage.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Col_CarImage, "Col_CarImage")
        Me.Col_CarImage.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.Col_CarImage.Name = "Col_CarImage"
        Me.Col_CarImage.ReadOnly = True
        Me.Col_CarImage.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Col_CustCarNo
        '
        Me.Col_CustCarNo.DataPropertyName = "Cust_CarNumber"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_CustCarNo.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Col_CustCarNo, "Col_CustCarNo")
        Me.Col_CustCarNo.Name = "Col_CustCarNo"
        Me.Col_CustCarNo.ReadOnly = True
        Me.Col_CustCarNo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_CustCarNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_CreateDateCar
        '
        Me.Col_CreateDateCar.DataPropertyName = "CreateDate"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial Narrow", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_CreateDateCar.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Col_CreateDateCar, "Col_CreateDateCar")
        Me.Col_CreateDateCar.Name = "Col_CreateDateCar"
        Me.Col_CreateDateCar.ReadOnly = True
        Me.Col_CreateDateCar.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_CreateDateCar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_CarTypeCar
        '
        Me.Col_CarTypeCar.DataPropertyName = "Note"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial Narrow", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_CarTypeCar.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Col_CarTypeCar, "Col_CarTypeCar")
        Me.Col_CarTypeCar.Name = "Col_CarTypeCar"
        Me.Col_CarTypeCar.ReadOnly = True
        Me.Col_CarTypeCar.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_CarTypeCar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_CarOdometer
        '
        Me.Col_CarOdometer.DataPropertyName = "CarOdometer"
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial Narrow", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_CarOdometer.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Col_CarOdometer, "Col_CarOdometer")
        Me.Col_CarOdometer.Name = "Col_CarOdometer"
        Me.Col_CarOdometer.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Cust_Status_No"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Discount"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Cust_Pay_Type"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Register_Date"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "CarOdometer"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'Cust_CarNumber
        '
        Me.Cust_CarNumber.DataPropertyName = "Cust_CarNumber"
        resources.ApplyResources(Me.Cust_CarNumber, "Cust_CarNumber")
        Me.Cust_CarNumber.Name = "Cust_CarNumber"
        Me.Cust_CarNumber.ReadOnly = True
        '
        'SaveFileDialog
        '
        resources.ApplyResources(Me.SaveFileDialog, "SaveFileDialog")
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.ID, "ID")
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        '
        'Col_CatName
        '
        Me.Col_CatName.DataPropertyName = "CatName"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_CatName.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.Col_CatName, "Col_CatName")
        Me.Col_CatName.Name = "Col_CatName"
        Me.Col_CatName.ReadOnly = True
        '
        'Col_ProductNameCar
        '
        Me.Col_ProductNameCar.DataPropertyName = "ProductName"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Blue
        Me.Col_ProductNameCar.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.Col_ProductNameCar, "Col_ProductNameCar")
        Me.Col_ProductNameCar.Name = "Col_ProductNameCar"
        Me.Col_ProductNameCar.ReadOnly = True
        '
        'Col_CarQty
        '
        Me.Col_CarQty.DataPropertyName = "Qty"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_CarQty.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.Col_CarQty, "Col_CarQty")
        Me.Col_CarQty.Name = "Col_CarQty"
        Me.Col_CarQty.ReadOnly = True
        '
        'Col_CarDate1
        '
        Me.Col_CarDate1.DataPropertyName = "Date1"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_CarDate1.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.Col_CarDate1, "Col_CarDate1")
        Me.Col_CarDate1.Name = "Col_CarDate1"
        Me.Col_CarDate1.ReadOnly = True
        '
        'Col_PrevMeter
        '
        Me.Col_PrevMeter.DataPropertyName = "Col_CarOdometerCar1"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_PrevMeter.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.Col_PrevMeter, "Col_PrevMeter")
        Me.Col_PrevMeter.Name = "Col_PrevMeter"
        Me.Col_PrevMeter.ReadOnly = True
        '
        'Col_ValidPeriod
        '
        Me.Col_ValidPeriod.DataPropertyName = "ValidPeriod"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_ValidPeriod.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.Col_ValidPeriod, "Col_ValidPeriod")
        Me.Col_ValidPeriod.Name = "Col_ValidPeriod"
        Me.Col_ValidPeriod.ReadOnly = True
        '
        'Col_Remaining
        '
        Me.Col_Remaining.DataPropertyName = "Col_Remaining"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_Remaining.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.Col_Remaining, "Col_Remaining")
        Me.Col_Remaining.Name = "Col_Remaining"
        Me.Col_Remaining.ReadOnly = True
        '
        'Col_Time1
        '
        Me.Col_Time1.DataPropertyName = "Time1"
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_Time1.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.Col_Time1, "Col_Time1")
        Me.Col_Time1.Name = "Col_Time1"
        Me.Col_Time1.ReadOnly = True
        '
        'Col_ColImage
        '
        resources.ApplyResources(Me.Col_ColImage, "Col_ColImage")
        Me.Col_ColImage.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.Col_ColImage.Name = "Col_ColImage"
        Me.Col_ColImage.ReadOnly = True
        Me.Col_ColImage.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_ColImage.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'frmSearchAboutCarOfCustomer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchAboutCarOfCustomer"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.GridVeiwInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvItemInformationByName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents btnGetSelected As Button
    Friend WithEvents SaveFileDialog As SaveFileDialog
    Friend WithEvents cmbCustomerName As ComboBox
    Friend WithEvents Txt_Distance As TextBox
    Friend WithEvents Lbl_Distance As Label
    Friend WithEvents Txt_CarOdometer As TextBox
    Friend WithEvents Lbl_PrevCounteer As Label
    Friend WithEvents Txt_CurrentCounter As TextBox
    Friend WithEvents Lbl_CurrentCounter As Label
    Friend WithEvents gvItemInformationByName As DataGridView
    Friend WithEvents txt_carno As TextBox
    Friend WithEvents lbl_carno As Label
    Friend WithEvents GridVeiwInfo As DataGridView
    Friend WithEvents lbl_NoteTitle As Label
    Friend WithEvents lbl_welcome As Label
    Friend WithEvents Cust_ID As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents Col_CarImage As DataGridViewImageColumn
    Friend WithEvents Col_CustCarNo As DataGridViewTextBoxColumn
    Friend WithEvents Col_CreateDateCar As DataGridViewTextBoxColumn
    Friend WithEvents Col_CarTypeCar As DataGridViewTextBoxColumn
    Friend WithEvents Col_CarOdometer As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents Cust_CarNumber As DataGridViewTextBoxColumn
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents Col_CatName As DataGridViewTextBoxColumn
    Friend WithEvents Col_ProductNameCar As DataGridViewTextBoxColumn
    Friend WithEvents Col_CarQty As DataGridViewTextBoxColumn
    Friend WithEvents Col_CarDate1 As DataGridViewTextBoxColumn
    Friend WithEvents Col_PrevMeter As DataGridViewTextBoxColumn
    Friend WithEvents Col_ValidPeriod As DataGridViewTextBoxColumn
    Friend WithEvents Col_Remaining As DataGridViewTextBoxColumn
    Friend WithEvents Col_Time1 As DataGridViewTextBoxColumn
    Friend WithEvents Col_ColImage As DataGridViewImageColumn
End Class
