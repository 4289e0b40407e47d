<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SubCategory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SubCategory))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_BranchD = New System.Windows.Forms.Label()
        Me.cmbBranches = New System.Windows.Forms.ComboBox()
        Me.CB_ShowInPurchases = New System.Windows.Forms.CheckBox()
        Me.CB_SaleScreenIsVisible = New System.Windows.Forms.CheckBox()
        Me.CB_IsCombo = New System.Windows.Forms.CheckBox()
        Me.cmbSecondaryPrinter = New System.Windows.Forms.ComboBox()
        Me.lbl_Screen = New System.Windows.Forms.Label()
        Me.imgSubCat = New System.Windows.Forms.PictureBox()
        Me.BtnLogo = New System.Windows.Forms.Button()
        Me.txtLogoPath = New System.Windows.Forms.TextBox()
        Me.cmbPrinter = New System.Windows.Forms.ComboBox()
        Me.lbl_Printer = New System.Windows.Forms.Label()
        Me.ll_MainCategory = New System.Windows.Forms.LinkLabel()
        Me.lbl_EnSubName = New System.Windows.Forms.Label()
        Me.lbl_ArSubName = New System.Windows.Forms.Label()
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
        Me.btn_ReadExcelFile = New System.Windows.Forms.ToolStripButton()
        Me.TreeSubCategory = New System.Windows.Forms.TreeView()
        Me.cmbMainCat = New System.Windows.Forms.ComboBox()
        Me.txtSubCatEDesc = New System.Windows.Forms.TextBox()
        Me.txtSubCatADesc = New System.Windows.Forms.TextBox()
        Me.lbl_CatSubNo = New System.Windows.Forms.Label()
        Me.txtSubCatNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        CType(Me.imgSubCat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_BranchD)
        Me.GroupBox1.Controls.Add(Me.cmbBranches)
        Me.GroupBox1.Controls.Add(Me.CB_ShowInPurchases)
        Me.GroupBox1.Controls.Add(Me.CB_SaleScreenIsVisible)
        Me.GroupBox1.Controls.Add(Me.CB_IsCombo)
        Me.GroupBox1.Controls.Add(Me.cmbSecondaryPrinter)
        Me.GroupBox1.Controls.Add(Me.lbl_Screen)
        Me.GroupBox1.Controls.Add(Me.imgSubCat)
        Me.GroupBox1.Controls.Add(Me.BtnLogo)
        Me.GroupBox1.Controls.Add(Me.txtLogoPath)
        Me.GroupBox1.Controls.Add(Me.cmbPrinter)
        Me.GroupBox1.Controls.Add(Me.lbl_Printer)
        Me.GroupBox1.Controls.Add(Me.ll_MainCategory)
        Me.GroupBox1.Controls.Add(Me.lbl_EnSubName)
        Me.GroupBox1.Controls.Add(Me.lbl_ArSubName)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.TreeSubCategory)
        Me.GroupBox1.Controls.Add(Me.cmbMainCat)
        Me.GroupBox1.Controls.Add(Me.txtSubCatEDesc)
        Me.GroupBox1.Controls.Add(Me.txtSubCatADesc)
        Me.GroupBox1.Controls.Add(Me.lbl_CatSubNo)
        Me.GroupBox1.Controls.Add(Me.txtSubCatNo)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_BranchD
        '
        resources.ApplyResources(Me.lbl_BranchD, "lbl_BranchD")
        Me.lbl_BranchD.Name = "lbl_BranchD"
        '
        'cmbBranches
        '
        Me.cmbBranches.FormattingEnabled = True
        resources.ApplyResources(Me.cmbBranches, "cmbBranches")
        Me.cmbBranches.Name = "cmbBranches"
        '
        'CB_ShowInPurchases
        '
        resources.ApplyResources(Me.CB_ShowInPurchases, "CB_ShowInPurchases")
        Me.CB_ShowInPurchases.ForeColor = System.Drawing.Color.Black
        Me.CB_ShowInPurchases.Name = "CB_ShowInPurchases"
        Me.CB_ShowInPurchases.UseVisualStyleBackColor = True
        '
        'CB_SaleScreenIsVisible
        '
        resources.ApplyResources(Me.CB_SaleScreenIsVisible, "CB_SaleScreenIsVisible")
        Me.CB_SaleScreenIsVisible.ForeColor = System.Drawing.Color.Black
        Me.CB_SaleScreenIsVisible.Name = "CB_SaleScreenIsVisible"
        Me.CB_SaleScreenIsVisible.UseVisualStyleBackColor = True
        '
        'CB_IsCombo
        '
        resources.ApplyResources(Me.CB_IsCombo, "CB_IsCombo")
        Me.CB_IsCombo.ForeColor = System.Drawing.Color.Black
        Me.CB_IsCombo.Name = "CB_IsCombo"
        Me.CB_IsCombo.UseVisualStyleBackColor = True
        '
        'cmbSecondaryPrinter
        '
        resources.ApplyResources(Me.cmbSecondaryPrinter, "cmbSecondaryPrinter")
        Me.cmbSecondaryPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSecondaryPrinter.FormattingEnabled = True
        Me.cmbSecondaryPrinter.Name = "cmbSecondaryPrinter"
        '
        'lbl_Screen
        '
        resources.ApplyResources(Me.lbl_Screen, "lbl_Screen")
        Me.lbl_Screen.ForeColor = System.Drawing.Color.Black
        Me.lbl_Screen.Name = "lbl_Screen"
        '
        'imgSubCat
        '
        resources.ApplyResources(Me.imgSubCat, "imgSubCat")
        Me.imgSubCat.Name = "imgSubCat"
        Me.imgSubCat.TabStop = False
        '
        'BtnLogo
        '
        resources.ApplyResources(Me.BtnLogo, "BtnLogo")
        Me.BtnLogo.Name = "BtnLogo"
        Me.BtnLogo.UseVisualStyleBackColor = True
        '
        'txtLogoPath
        '
        resources.ApplyResources(Me.txtLogoPath, "txtLogoPath")
        Me.txtLogoPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLogoPath.Name = "txtLogoPath"
        '
        'cmbPrinter
        '
        resources.ApplyResources(Me.cmbPrinter, "cmbPrinter")
        Me.cmbPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrinter.FormattingEnabled = True
        Me.cmbPrinter.Name = "cmbPrinter"
        '
        'lbl_Printer
        '
        resources.ApplyResources(Me.lbl_Printer, "lbl_Printer")
        Me.lbl_Printer.ForeColor = System.Drawing.Color.Black
        Me.lbl_Printer.Name = "lbl_Printer"
        '
        'll_MainCategory
        '
        resources.ApplyResources(Me.ll_MainCategory, "ll_MainCategory")
        Me.ll_MainCategory.Name = "ll_MainCategory"
        Me.ll_MainCategory.TabStop = True
        '
        'lbl_EnSubName
        '
        resources.ApplyResources(Me.lbl_EnSubName, "lbl_EnSubName")
        Me.lbl_EnSubName.Name = "lbl_EnSubName"
        '
        'lbl_ArSubName
        '
        resources.ApplyResources(Me.lbl_ArSubName, "lbl_ArSubName")
        Me.lbl_ArSubName.Name = "lbl_ArSubName"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator5, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator7, Me.ToolStripSeparator8, Me.btn_StripExit, Me.btn_ReadExcelFile})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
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
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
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
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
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
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'btn_ReadExcelFile
        '
        Me.btn_ReadExcelFile.BackColor = System.Drawing.Color.White
        Me.btn_ReadExcelFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_ReadExcelFile, "btn_ReadExcelFile")
        Me.btn_ReadExcelFile.Name = "btn_ReadExcelFile"
        '
        'TreeSubCategory
        '
        resources.ApplyResources(Me.TreeSubCategory, "TreeSubCategory")
        Me.TreeSubCategory.Name = "TreeSubCategory"
        '
        'cmbMainCat
        '
        resources.ApplyResources(Me.cmbMainCat, "cmbMainCat")
        Me.cmbMainCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMainCat.FormattingEnabled = True
        Me.cmbMainCat.Name = "cmbMainCat"
        '
        'txtSubCatEDesc
        '
        resources.ApplyResources(Me.txtSubCatEDesc, "txtSubCatEDesc")
        Me.txtSubCatEDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubCatEDesc.Name = "txtSubCatEDesc"
        '
        'txtSubCatADesc
        '
        resources.ApplyResources(Me.txtSubCatADesc, "txtSubCatADesc")
        Me.txtSubCatADesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubCatADesc.Name = "txtSubCatADesc"
        '
        'lbl_CatSubNo
        '
        resources.ApplyResources(Me.lbl_CatSubNo, "lbl_CatSubNo")
        Me.lbl_CatSubNo.Name = "lbl_CatSubNo"
        '
        'txtSubCatNo
        '
        resources.ApplyResources(Me.txtSubCatNo, "txtSubCatNo")
        Me.txtSubCatNo.BackColor = System.Drawing.Color.White
        Me.txtSubCatNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubCatNo.Name = "txtSubCatNo"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Name = "Label7"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frm_SubCategory
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_SubCategory"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.imgSubCat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TreeSubCategory As System.Windows.Forms.TreeView
    Friend WithEvents cmbMainCat As System.Windows.Forms.ComboBox
    Friend WithEvents txtSubCatEDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtSubCatADesc As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CatSubNo As System.Windows.Forms.Label
    Friend WithEvents txtSubCatNo As System.Windows.Forms.TextBox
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
    Friend WithEvents lbl_EnSubName As System.Windows.Forms.Label
    Friend WithEvents lbl_ArSubName As System.Windows.Forms.Label
    Friend WithEvents ll_MainCategory As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_Printer As System.Windows.Forms.Label
    Friend WithEvents cmbPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents imgSubCat As System.Windows.Forms.PictureBox
    Friend WithEvents BtnLogo As System.Windows.Forms.Button
    Friend WithEvents txtLogoPath As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbSecondaryPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Screen As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CB_IsCombo As System.Windows.Forms.CheckBox
    Friend WithEvents CB_SaleScreenIsVisible As System.Windows.Forms.CheckBox
    Friend WithEvents CB_ShowInPurchases As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_BranchD As Label
    Friend WithEvents cmbBranches As ComboBox
    Friend WithEvents btn_ReadExcelFile As ToolStripButton
End Class
