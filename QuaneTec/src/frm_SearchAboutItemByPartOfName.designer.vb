<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SearchAboutItemByPartOfName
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SearchAboutItemByPartOfName))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tbItemName = New System.Windows.Forms.TextBox()
        Me.GV_ItemInformationByName = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_KeyBoard1 = New System.Windows.Forms.Button()
        Me.btn_PrintingShelf = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Btn_ExportTo = New System.Windows.Forms.Button()
        Me.CB_Categories = New System.Windows.Forms.CheckBox()
        Me.ComCategories = New System.Windows.Forms.ComboBox()
        Me.Btn_GetSelected = New System.Windows.Forms.Button()
        Me.Btn_AllBranches = New System.Windows.Forms.Button()
        Me.Btn_AllStoresQty = New System.Windows.Forms.Button()
        Me.CB_SearchInStore = New System.Windows.Forms.CheckBox()
        Me.cmdSearchType = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.chkSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_SubCatDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Tax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_WholeSalePrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CurrentQnty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Cost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_MainCat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Notes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TaxARDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.GV_ItemInformationByName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbItemName
        '
        resources.ApplyResources(Me.tbItemName, "tbItemName")
        Me.tbItemName.Name = "tbItemName"
        '
        'GV_ItemInformationByName
        '
        Me.GV_ItemInformationByName.AllowUserToAddRows = False
        Me.GV_ItemInformationByName.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_ItemInformationByName.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GV_ItemInformationByName.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_ItemInformationByName.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chkSelect, Me.Col_Barcode, Me.Col_SubCatDesc, Me.Col_ItemPrice, Me.Col_Tax, Me.Col_WholeSalePrice, Me.Col_CurrentQnty, Me.Col_Cost, Me.Col_MainCat, Me.Col_Qty, Me.Col_Notes, Me.TaxARDesc})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GV_ItemInformationByName.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.GV_ItemInformationByName, "GV_ItemInformationByName")
        Me.GV_ItemInformationByName.MultiSelect = False
        Me.GV_ItemInformationByName.Name = "GV_ItemInformationByName"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GV_ItemInformationByName.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GV_ItemInformationByName.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn_KeyBoard1)
        Me.Panel1.Controls.Add(Me.btn_PrintingShelf)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Btn_ExportTo)
        Me.Panel1.Controls.Add(Me.CB_Categories)
        Me.Panel1.Controls.Add(Me.ComCategories)
        Me.Panel1.Controls.Add(Me.Btn_GetSelected)
        Me.Panel1.Controls.Add(Me.Btn_AllBranches)
        Me.Panel1.Controls.Add(Me.Btn_AllStoresQty)
        Me.Panel1.Controls.Add(Me.CB_SearchInStore)
        Me.Panel1.Controls.Add(Me.tbItemName)
        Me.Panel1.Controls.Add(Me.cmdSearchType)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btn_KeyBoard1
        '
        Me.btn_KeyBoard1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn_KeyBoard1, "btn_KeyBoard1")
        Me.btn_KeyBoard1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn_KeyBoard1.Name = "btn_KeyBoard1"
        Me.btn_KeyBoard1.UseVisualStyleBackColor = False
        '
        'btn_PrintingShelf
        '
        Me.btn_PrintingShelf.BackColor = System.Drawing.SystemColors.Control
        Me.btn_PrintingShelf.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btn_PrintingShelf, "btn_PrintingShelf")
        Me.btn_PrintingShelf.Name = "btn_PrintingShelf"
        Me.btn_PrintingShelf.TabStop = False
        Me.btn_PrintingShelf.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = Global.QuaneTec.My.Resources.Resources.search
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Btn_ExportTo
        '
        resources.ApplyResources(Me.Btn_ExportTo, "Btn_ExportTo")
        Me.Btn_ExportTo.Name = "Btn_ExportTo"
        Me.Btn_ExportTo.UseVisualStyleBackColor = True
        '
        'CB_Categories
        '
        resources.ApplyResources(Me.CB_Categories, "CB_Categories")
        Me.CB_Categories.Name = "CB_Categories"
        Me.CB_Categories.UseVisualStyleBackColor = True
        '
        'ComCategories
        '
        Me.ComCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComCategories.FormattingEnabled = True
        resources.ApplyResources(Me.ComCategories, "ComCategories")
        Me.ComCategories.Name = "ComCategories"
        '
        'Btn_GetSelected
        '
        Me.Btn_GetSelected.BackColor = System.Drawing.SystemColors.Control
        Me.Btn_GetSelected.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Btn_GetSelected, "Btn_GetSelected")
        Me.Btn_GetSelected.Name = "Btn_GetSelected"
        Me.Btn_GetSelected.TabStop = False
        Me.Btn_GetSelected.UseVisualStyleBackColor = False
        '
        'Btn_AllBranches
        '
        Me.Btn_AllBranches.BackColor = System.Drawing.SystemColors.Control
        Me.Btn_AllBranches.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Btn_AllBranches, "Btn_AllBranches")
        Me.Btn_AllBranches.Name = "Btn_AllBranches"
        Me.Btn_AllBranches.TabStop = False
        Me.Btn_AllBranches.UseVisualStyleBackColor = False
        '
        'Btn_AllStoresQty
        '
        Me.Btn_AllStoresQty.BackColor = System.Drawing.SystemColors.Control
        Me.Btn_AllStoresQty.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Btn_AllStoresQty, "Btn_AllStoresQty")
        Me.Btn_AllStoresQty.Name = "Btn_AllStoresQty"
        Me.Btn_AllStoresQty.TabStop = False
        Me.Btn_AllStoresQty.UseVisualStyleBackColor = False
        '
        'CB_SearchInStore
        '
        resources.ApplyResources(Me.CB_SearchInStore, "CB_SearchInStore")
        Me.CB_SearchInStore.Name = "CB_SearchInStore"
        Me.CB_SearchInStore.TabStop = False
        Me.CB_SearchInStore.UseVisualStyleBackColor = True
        '
        'cmdSearchType
        '
        Me.cmdSearchType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        resources.ApplyResources(Me.cmdSearchType, "cmdSearchType")
        Me.cmdSearchType.FormattingEnabled = True
        Me.cmdSearchType.Items.AddRange(New Object() {resources.GetString("cmdSearchType.Items"), resources.GetString("cmdSearchType.Items1"), resources.GetString("cmdSearchType.Items2")})
        Me.cmdSearchType.Name = "cmdSearchType"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.GV_ItemInformationByName, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'chkSelect
        '
        Me.chkSelect.FillWeight = 64.01866!
        resources.ApplyResources(Me.chkSelect, "chkSelect")
        Me.chkSelect.Name = "chkSelect"
        Me.chkSelect.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Col_Barcode
        '
        Me.Col_Barcode.DataPropertyName = "P_Barcode"
        Me.Col_Barcode.FillWeight = 64.01866!
        resources.ApplyResources(Me.Col_Barcode, "Col_Barcode")
        Me.Col_Barcode.Name = "Col_Barcode"
        Me.Col_Barcode.ReadOnly = True
        Me.Col_Barcode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Col_Barcode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_SubCatDesc
        '
        Me.Col_SubCatDesc.DataPropertyName = "P_ADesc"
        Me.Col_SubCatDesc.FillWeight = 192.056!
        resources.ApplyResources(Me.Col_SubCatDesc, "Col_SubCatDesc")
        Me.Col_SubCatDesc.Name = "Col_SubCatDesc"
        Me.Col_SubCatDesc.ReadOnly = True
        Me.Col_SubCatDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_ItemPrice
        '
        Me.Col_ItemPrice.DataPropertyName = "P_Price1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "N3"
        Me.Col_ItemPrice.DefaultCellStyle = DataGridViewCellStyle4
        Me.Col_ItemPrice.FillWeight = 487.3096!
        resources.ApplyResources(Me.Col_ItemPrice, "Col_ItemPrice")
        Me.Col_ItemPrice.Name = "Col_ItemPrice"
        Me.Col_ItemPrice.ReadOnly = True
        Me.Col_ItemPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_Tax
        '
        Me.Col_Tax.DataPropertyName = "Tax"
        resources.ApplyResources(Me.Col_Tax, "Col_Tax")
        Me.Col_Tax.Name = "Col_Tax"
        '
        'Col_WholeSalePrice
        '
        Me.Col_WholeSalePrice.DataPropertyName = "P_Price3"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "N3"
        Me.Col_WholeSalePrice.DefaultCellStyle = DataGridViewCellStyle5
        Me.Col_WholeSalePrice.FillWeight = 64.01866!
        resources.ApplyResources(Me.Col_WholeSalePrice, "Col_WholeSalePrice")
        Me.Col_WholeSalePrice.Name = "Col_WholeSalePrice"
        Me.Col_WholeSalePrice.ReadOnly = True
        '
        'Col_CurrentQnty
        '
        Me.Col_CurrentQnty.DataPropertyName = "P_Current_Qnty"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_CurrentQnty.DefaultCellStyle = DataGridViewCellStyle6
        Me.Col_CurrentQnty.FillWeight = 64.01866!
        resources.ApplyResources(Me.Col_CurrentQnty, "Col_CurrentQnty")
        Me.Col_CurrentQnty.Name = "Col_CurrentQnty"
        '
        'Col_Cost
        '
        Me.Col_Cost.DataPropertyName = "P_Cost"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_Cost.DefaultCellStyle = DataGridViewCellStyle7
        Me.Col_Cost.FillWeight = 64.01866!
        resources.ApplyResources(Me.Col_Cost, "Col_Cost")
        Me.Col_Cost.Name = "Col_Cost"
        '
        'Col_MainCat
        '
        Me.Col_MainCat.DataPropertyName = "Categories"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_MainCat.DefaultCellStyle = DataGridViewCellStyle8
        Me.Col_MainCat.FillWeight = 64.01866!
        resources.ApplyResources(Me.Col_MainCat, "Col_MainCat")
        Me.Col_MainCat.Name = "Col_MainCat"
        Me.Col_MainCat.ReadOnly = True
        '
        'Col_Qty
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_Qty.DefaultCellStyle = DataGridViewCellStyle9
        Me.Col_Qty.FillWeight = 64.01866!
        resources.ApplyResources(Me.Col_Qty, "Col_Qty")
        Me.Col_Qty.Name = "Col_Qty"
        '
        'Col_Notes
        '
        Me.Col_Notes.DataPropertyName = "P_Notes"
        Me.Col_Notes.FillWeight = 72.50375!
        resources.ApplyResources(Me.Col_Notes, "Col_Notes")
        Me.Col_Notes.Name = "Col_Notes"
        Me.Col_Notes.ReadOnly = True
        '
        'TaxARDesc
        '
        Me.TaxARDesc.DataPropertyName = "TaxARDesc"
        resources.ApplyResources(Me.TaxARDesc, "TaxARDesc")
        Me.TaxARDesc.Name = "TaxARDesc"
        '
        'frm_SearchAboutItemByPartOfName
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_SearchAboutItemByPartOfName"
        CType(Me.GV_ItemInformationByName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tbItemName As TextBox
    Friend WithEvents GV_ItemInformationByName As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents cmdSearchType As ComboBox
    Friend WithEvents CB_SearchInStore As CheckBox
    Friend WithEvents Btn_AllStoresQty As Button
    Friend WithEvents Btn_AllBranches As Button
    Friend WithEvents Btn_GetSelected As Button
    Friend WithEvents CB_Categories As CheckBox
    Friend WithEvents ComCategories As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_ExportTo As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_PrintingShelf As System.Windows.Forms.Button
    Friend WithEvents btn_KeyBoard1 As System.Windows.Forms.Button
    Friend WithEvents chkSelect As DataGridViewCheckBoxColumn
    Friend WithEvents Col_Barcode As DataGridViewTextBoxColumn
    Friend WithEvents Col_SubCatDesc As DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemPrice As DataGridViewTextBoxColumn
    Friend WithEvents Col_Tax As DataGridViewTextBoxColumn
    Friend WithEvents Col_WholeSalePrice As DataGridViewTextBoxColumn
    Friend WithEvents Col_CurrentQnty As DataGridViewTextBoxColumn
    Friend WithEvents Col_Cost As DataGridViewTextBoxColumn
    Friend WithEvents Col_MainCat As DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty As DataGridViewTextBoxColumn
    Friend WithEvents Col_Notes As DataGridViewTextBoxColumn
    Friend WithEvents TaxARDesc As DataGridViewTextBoxColumn
End Class
