<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CarInformation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CarInformation))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Notes = New System.Windows.Forms.Label()
        Me.txtNoteH = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnLast = New System.Windows.Forms.Button()
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.btnP = New System.Windows.Forms.Button()
        Me.txtTypeNo = New System.Windows.Forms.TextBox()
        Me.lbl_MainNo = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.lbl_Note = New System.Windows.Forms.Label()
        Me.lbl_Qty = New System.Windows.Forms.Label()
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.tbBarCode = New System.Windows.Forms.TextBox()
        Me.lbl_SalePrice = New System.Windows.Forms.Label()
        Me.lbl_ItemCode = New System.Windows.Forms.Label()
        Me.lbl_ItemName = New System.Windows.Forms.Label()
        Me.Gv_CarDetails = New System.Windows.Forms.DataGridView()
        Me.Col_ItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Note = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_MainNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmbCust = New System.Windows.Forms.ComboBox()
        Me.lbl_CustName = New System.Windows.Forms.Label()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.btnNext = New System.Windows.Forms.TextBox()
        Me.lbl_CarNo = New System.Windows.Forms.Label()
        Me.lbl_ManuFacturingYear = New System.Windows.Forms.Label()
        Me.lbl_EnginePower = New System.Windows.Forms.Label()
        Me.txtCarNumber = New System.Windows.Forms.TextBox()
        Me.lbl_EngineConveyor = New System.Windows.Forms.Label()
        Me.lbl_CarColor = New System.Windows.Forms.Label()
        Me.lbl_CarType = New System.Windows.Forms.Label()
        Me.txtTheProgressOfEngine = New System.Windows.Forms.TextBox()
        Me.txtColorOfCar = New System.Windows.Forms.TextBox()
        Me.txtCarType = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Gv_CarDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_Notes)
        Me.GroupBox1.Controls.Add(Me.txtNoteH)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.CmbCust)
        Me.GroupBox1.Controls.Add(Me.lbl_CustName)
        Me.GroupBox1.Controls.Add(Me.txtYear)
        Me.GroupBox1.Controls.Add(Me.btnNext)
        Me.GroupBox1.Controls.Add(Me.lbl_CarNo)
        Me.GroupBox1.Controls.Add(Me.lbl_ManuFacturingYear)
        Me.GroupBox1.Controls.Add(Me.lbl_EnginePower)
        Me.GroupBox1.Controls.Add(Me.txtCarNumber)
        Me.GroupBox1.Controls.Add(Me.lbl_EngineConveyor)
        Me.GroupBox1.Controls.Add(Me.lbl_CarColor)
        Me.GroupBox1.Controls.Add(Me.lbl_CarType)
        Me.GroupBox1.Controls.Add(Me.txtTheProgressOfEngine)
        Me.GroupBox1.Controls.Add(Me.txtColorOfCar)
        Me.GroupBox1.Controls.Add(Me.txtCarType)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_Notes
        '
        resources.ApplyResources(Me.lbl_Notes, "lbl_Notes")
        Me.lbl_Notes.Name = "lbl_Notes"
        '
        'txtNoteH
        '
        resources.ApplyResources(Me.txtNoteH, "txtNoteH")
        Me.txtNoteH.Name = "txtNoteH"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.btnLast)
        Me.GroupBox2.Controls.Add(Me.btnFirst)
        Me.GroupBox2.Controls.Add(Me.btnP)
        Me.GroupBox2.Controls.Add(Me.txtTypeNo)
        Me.GroupBox2.Controls.Add(Me.lbl_MainNo)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Gv_CarDetails)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnLast
        '
        resources.ApplyResources(Me.btnLast, "btnLast")
        Me.btnLast.Name = "btnLast"
        Me.btnLast.UseVisualStyleBackColor = True
        '
        'btnFirst
        '
        resources.ApplyResources(Me.btnFirst, "btnFirst")
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.UseVisualStyleBackColor = True
        '
        'btnP
        '
        resources.ApplyResources(Me.btnP, "btnP")
        Me.btnP.Name = "btnP"
        Me.btnP.UseVisualStyleBackColor = True
        '
        'txtTypeNo
        '
        resources.ApplyResources(Me.txtTypeNo, "txtTypeNo")
        Me.txtTypeNo.Name = "txtTypeNo"
        '
        'lbl_MainNo
        '
        resources.ApplyResources(Me.lbl_MainNo, "lbl_MainNo")
        Me.lbl_MainNo.Name = "lbl_MainNo"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox2)
        Me.GroupBox3.Controls.Add(Me.txtName)
        Me.GroupBox3.Controls.Add(Me.txtQuantity)
        Me.GroupBox3.Controls.Add(Me.lbl_Note)
        Me.GroupBox3.Controls.Add(Me.lbl_Qty)
        Me.GroupBox3.Controls.Add(Me.txtCost)
        Me.GroupBox3.Controls.Add(Me.tbBarCode)
        Me.GroupBox3.Controls.Add(Me.lbl_SalePrice)
        Me.GroupBox3.Controls.Add(Me.lbl_ItemCode)
        Me.GroupBox3.Controls.Add(Me.lbl_ItemName)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'txtName
        '
        resources.ApplyResources(Me.txtName, "txtName")
        Me.txtName.Name = "txtName"
        '
        'txtQuantity
        '
        resources.ApplyResources(Me.txtQuantity, "txtQuantity")
        Me.txtQuantity.Name = "txtQuantity"
        '
        'lbl_Note
        '
        resources.ApplyResources(Me.lbl_Note, "lbl_Note")
        Me.lbl_Note.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Note.ForeColor = System.Drawing.Color.Black
        Me.lbl_Note.Name = "lbl_Note"
        '
        'lbl_Qty
        '
        resources.ApplyResources(Me.lbl_Qty, "lbl_Qty")
        Me.lbl_Qty.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Qty.ForeColor = System.Drawing.Color.Black
        Me.lbl_Qty.Name = "lbl_Qty"
        '
        'txtCost
        '
        resources.ApplyResources(Me.txtCost, "txtCost")
        Me.txtCost.Name = "txtCost"
        '
        'tbBarCode
        '
        resources.ApplyResources(Me.tbBarCode, "tbBarCode")
        Me.tbBarCode.Name = "tbBarCode"
        '
        'lbl_SalePrice
        '
        resources.ApplyResources(Me.lbl_SalePrice, "lbl_SalePrice")
        Me.lbl_SalePrice.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SalePrice.ForeColor = System.Drawing.Color.Black
        Me.lbl_SalePrice.Name = "lbl_SalePrice"
        '
        'lbl_ItemCode
        '
        resources.ApplyResources(Me.lbl_ItemCode, "lbl_ItemCode")
        Me.lbl_ItemCode.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ItemCode.ForeColor = System.Drawing.Color.Black
        Me.lbl_ItemCode.Name = "lbl_ItemCode"
        '
        'lbl_ItemName
        '
        resources.ApplyResources(Me.lbl_ItemName, "lbl_ItemName")
        Me.lbl_ItemName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ItemName.ForeColor = System.Drawing.Color.Black
        Me.lbl_ItemName.Name = "lbl_ItemName"
        '
        'Gv_CarDetails
        '
        Me.Gv_CarDetails.AllowUserToAddRows = False
        Me.Gv_CarDetails.AllowUserToResizeColumns = False
        Me.Gv_CarDetails.AllowUserToResizeRows = False
        Me.Gv_CarDetails.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllHeaders
        Me.Gv_CarDetails.CausesValidation = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gv_CarDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Gv_CarDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Gv_CarDetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_ItemCode, Me.Col_ItemName, Me.Col_Qty, Me.Col_Price, Me.Col_Total, Me.Col_Note, Me.Col_MainNo})
        resources.ApplyResources(Me.Gv_CarDetails, "Gv_CarDetails")
        Me.Gv_CarDetails.Name = "Gv_CarDetails"
        Me.Gv_CarDetails.ReadOnly = True
        Me.Gv_CarDetails.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gv_CarDetails.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Gv_CarDetails.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.Gv_CarDetails.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Gv_CarDetails.ShowCellErrors = False
        Me.Gv_CarDetails.ShowCellToolTips = False
        Me.Gv_CarDetails.ShowEditingIcon = False
        Me.Gv_CarDetails.ShowRowErrors = False
        '
        'Col_ItemCode
        '
        resources.ApplyResources(Me.Col_ItemCode, "Col_ItemCode")
        Me.Col_ItemCode.Name = "Col_ItemCode"
        Me.Col_ItemCode.ReadOnly = True
        '
        'Col_ItemName
        '
        resources.ApplyResources(Me.Col_ItemName, "Col_ItemName")
        Me.Col_ItemName.Name = "Col_ItemName"
        Me.Col_ItemName.ReadOnly = True
        '
        'Col_Qty
        '
        resources.ApplyResources(Me.Col_Qty, "Col_Qty")
        Me.Col_Qty.Name = "Col_Qty"
        Me.Col_Qty.ReadOnly = True
        '
        'Col_Price
        '
        resources.ApplyResources(Me.Col_Price, "Col_Price")
        Me.Col_Price.Name = "Col_Price"
        Me.Col_Price.ReadOnly = True
        '
        'Col_Total
        '
        resources.ApplyResources(Me.Col_Total, "Col_Total")
        Me.Col_Total.Name = "Col_Total"
        Me.Col_Total.ReadOnly = True
        '
        'Col_Note
        '
        resources.ApplyResources(Me.Col_Note, "Col_Note")
        Me.Col_Note.Name = "Col_Note"
        Me.Col_Note.ReadOnly = True
        '
        'Col_MainNo
        '
        resources.ApplyResources(Me.Col_MainNo, "Col_MainNo")
        Me.Col_MainNo.Name = "Col_MainNo"
        Me.Col_MainNo.ReadOnly = True
        '
        'CmbCust
        '
        resources.ApplyResources(Me.CmbCust, "CmbCust")
        Me.CmbCust.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCust.FormattingEnabled = True
        Me.CmbCust.Name = "CmbCust"
        '
        'lbl_CustName
        '
        resources.ApplyResources(Me.lbl_CustName, "lbl_CustName")
        Me.lbl_CustName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CustName.Name = "lbl_CustName"
        '
        'txtYear
        '
        resources.ApplyResources(Me.txtYear, "txtYear")
        Me.txtYear.Name = "txtYear"
        '
        'btnNext
        '
        resources.ApplyResources(Me.btnNext, "btnNext")
        Me.btnNext.Name = "btnNext"
        '
        'lbl_CarNo
        '
        resources.ApplyResources(Me.lbl_CarNo, "lbl_CarNo")
        Me.lbl_CarNo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CarNo.Name = "lbl_CarNo"
        '
        'lbl_ManuFacturingYear
        '
        resources.ApplyResources(Me.lbl_ManuFacturingYear, "lbl_ManuFacturingYear")
        Me.lbl_ManuFacturingYear.Name = "lbl_ManuFacturingYear"
        '
        'lbl_EnginePower
        '
        resources.ApplyResources(Me.lbl_EnginePower, "lbl_EnginePower")
        Me.lbl_EnginePower.Name = "lbl_EnginePower"
        '
        'txtCarNumber
        '
        resources.ApplyResources(Me.txtCarNumber, "txtCarNumber")
        Me.txtCarNumber.CausesValidation = False
        Me.txtCarNumber.Name = "txtCarNumber"
        '
        'lbl_EngineConveyor
        '
        resources.ApplyResources(Me.lbl_EngineConveyor, "lbl_EngineConveyor")
        Me.lbl_EngineConveyor.Name = "lbl_EngineConveyor"
        '
        'lbl_CarColor
        '
        resources.ApplyResources(Me.lbl_CarColor, "lbl_CarColor")
        Me.lbl_CarColor.Name = "lbl_CarColor"
        '
        'lbl_CarType
        '
        resources.ApplyResources(Me.lbl_CarType, "lbl_CarType")
        Me.lbl_CarType.Name = "lbl_CarType"
        '
        'txtTheProgressOfEngine
        '
        resources.ApplyResources(Me.txtTheProgressOfEngine, "txtTheProgressOfEngine")
        Me.txtTheProgressOfEngine.Name = "txtTheProgressOfEngine"
        '
        'txtColorOfCar
        '
        resources.ApplyResources(Me.txtColorOfCar, "txtColorOfCar")
        Me.txtColorOfCar.Name = "txtColorOfCar"
        '
        'txtCarType
        '
        resources.ApplyResources(Me.txtCarType, "txtCarType")
        Me.txtCarType.Name = "txtCarType"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator5, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator7, Me.ToolStripSeparator8, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripNew.Name = "btn_StripNew"
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripDelete.Name = "btn_StripDelete"
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSave.Name = "btn_StripSave"
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripExit.Name = "btn_StripExit"
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        '
        'Frm_CarInformation
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_CarInformation"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Gv_CarDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbCust As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_CustName As System.Windows.Forms.Label
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents btnNext As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CarNo As System.Windows.Forms.Label
    Friend WithEvents lbl_ManuFacturingYear As System.Windows.Forms.Label
    Friend WithEvents lbl_EnginePower As System.Windows.Forms.Label
    Friend WithEvents txtCarNumber As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EngineConveyor As System.Windows.Forms.Label
    Friend WithEvents lbl_CarColor As System.Windows.Forms.Label
    Friend WithEvents lbl_CarType As System.Windows.Forms.Label
    Friend WithEvents txtTheProgressOfEngine As System.Windows.Forms.TextBox
    Friend WithEvents txtColorOfCar As System.Windows.Forms.TextBox
    Friend WithEvents txtCarType As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents btnP As System.Windows.Forms.Button
    Friend WithEvents txtTypeNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_MainNo As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Qty As System.Windows.Forms.Label
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents tbBarCode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SalePrice As System.Windows.Forms.Label
    Friend WithEvents lbl_ItemCode As System.Windows.Forms.Label
    Friend WithEvents lbl_ItemName As System.Windows.Forms.Label
    Friend WithEvents Gv_CarDetails As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Notes As System.Windows.Forms.Label
    Friend WithEvents txtNoteH As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Note As System.Windows.Forms.Label
    Friend WithEvents Col_ItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Note As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_MainNo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
