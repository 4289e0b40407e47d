<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Region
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Region))
        Me.lbl_City = New System.Windows.Forms.LinkLabel()
        Me.lbl_ArName = New System.Windows.Forms.Label()
        Me.txt_ArName = New System.Windows.Forms.TextBox()
        Me.txt_EnName = New System.Windows.Forms.TextBox()
        Me.lbl_EnName = New System.Windows.Forms.Label()
        Me.txt_DeleviryVal = New System.Windows.Forms.TextBox()
        Me.lbl_DeliveryValue = New System.Windows.Forms.Label()
        Me.txt_DeliveryCost = New System.Windows.Forms.TextBox()
        Me.lbl_DeliveryCost = New System.Windows.Forms.Label()
        Me.txt_DeliveryCompany = New System.Windows.Forms.TextBox()
        Me.lbl_Tax = New System.Windows.Forms.Label()
        Me.Cmd_City = New System.Windows.Forms.ComboBox()
        Me.txt_No = New System.Windows.Forms.TextBox()
        Me.lbl_No = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Cmd_ZIPCODE = New System.Windows.Forms.ComboBox()
        Me.lbl_ZipCode = New System.Windows.Forms.LinkLabel()
        Me.lbl_PrintCount = New System.Windows.Forms.Label()
        Me.txt_CopyCount = New System.Windows.Forms.TextBox()
        Me.CB_RegionsIsActive = New System.Windows.Forms.CheckBox()
        Me.CB_CalculateDeliveryCostInSalesReport = New System.Windows.Forms.CheckBox()
        Me.CB_CalculateDeliveryValueinSalesReport = New System.Windows.Forms.CheckBox()
        Me.TreeRegion = New System.Windows.Forms.TreeView()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_Keyboard1 = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.Cmd_ReportType = New System.Windows.Forms.ComboBox()
        Me.Cmd_Printer = New System.Windows.Forms.ComboBox()
        Me.Cmd_Languages = New System.Windows.Forms.ComboBox()
        Me.Cmd_Branches = New System.Windows.Forms.ComboBox()
        Me.Cmd_Drivers = New System.Windows.Forms.ComboBox()
        Me.Cmd_Tax = New System.Windows.Forms.ComboBox()
        Me.lbl_ReportsType = New System.Windows.Forms.Label()
        Me.lbl_Printer = New System.Windows.Forms.Label()
        Me.lbl_RegionLanguage = New System.Windows.Forms.Label()
        Me.lbl_Branch = New System.Windows.Forms.Label()
        Me.lbl_RegionDelivery = New System.Windows.Forms.Label()
        Me.lbl_CompanyPhone = New System.Windows.Forms.Label()
        Me.lbl_DeliveryCompany = New System.Windows.Forms.Label()
        Me.txt_CompanyPhone = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_City
        '
        Me.lbl_City.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_City, "lbl_City")
        Me.lbl_City.Name = "lbl_City"
        Me.lbl_City.TabStop = True
        '
        'lbl_ArName
        '
        Me.lbl_ArName.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_ArName, "lbl_ArName")
        Me.lbl_ArName.Name = "lbl_ArName"
        '
        'txt_ArName
        '
        Me.txt_ArName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_ArName, "txt_ArName")
        Me.txt_ArName.Name = "txt_ArName"
        '
        'txt_EnName
        '
        Me.txt_EnName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_EnName, "txt_EnName")
        Me.txt_EnName.Name = "txt_EnName"
        '
        'lbl_EnName
        '
        Me.lbl_EnName.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_EnName, "lbl_EnName")
        Me.lbl_EnName.Name = "lbl_EnName"
        '
        'txt_DeleviryVal
        '
        Me.txt_DeleviryVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_DeleviryVal, "txt_DeleviryVal")
        Me.txt_DeleviryVal.Name = "txt_DeleviryVal"
        '
        'lbl_DeliveryValue
        '
        Me.lbl_DeliveryValue.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_DeliveryValue, "lbl_DeliveryValue")
        Me.lbl_DeliveryValue.Name = "lbl_DeliveryValue"
        '
        'txt_DeliveryCost
        '
        Me.txt_DeliveryCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_DeliveryCost, "txt_DeliveryCost")
        Me.txt_DeliveryCost.Name = "txt_DeliveryCost"
        '
        'lbl_DeliveryCost
        '
        Me.lbl_DeliveryCost.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_DeliveryCost, "lbl_DeliveryCost")
        Me.lbl_DeliveryCost.Name = "lbl_DeliveryCost"
        '
        'txt_DeliveryCompany
        '
        Me.txt_DeliveryCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_DeliveryCompany, "txt_DeliveryCompany")
        Me.txt_DeliveryCompany.Name = "txt_DeliveryCompany"
        '
        'lbl_Tax
        '
        Me.lbl_Tax.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_Tax, "lbl_Tax")
        Me.lbl_Tax.Name = "lbl_Tax"
        '
        'Cmd_City
        '
        resources.ApplyResources(Me.Cmd_City, "Cmd_City")
        Me.Cmd_City.FormattingEnabled = True
        Me.Cmd_City.Name = "Cmd_City"
        '
        'txt_No
        '
        Me.txt_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_No, "txt_No")
        Me.txt_No.Name = "txt_No"
        '
        'lbl_No
        '
        Me.lbl_No.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_No, "lbl_No")
        Me.lbl_No.Name = "lbl_No"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Cmd_ZIPCODE)
        Me.GroupBox1.Controls.Add(Me.lbl_ZipCode)
        Me.GroupBox1.Controls.Add(Me.lbl_PrintCount)
        Me.GroupBox1.Controls.Add(Me.txt_CopyCount)
        Me.GroupBox1.Controls.Add(Me.CB_RegionsIsActive)
        Me.GroupBox1.Controls.Add(Me.CB_CalculateDeliveryCostInSalesReport)
        Me.GroupBox1.Controls.Add(Me.CB_CalculateDeliveryValueinSalesReport)
        Me.GroupBox1.Controls.Add(Me.TreeRegion)
        Me.GroupBox1.Controls.Add(Me.ToolStrip2)
        Me.GroupBox1.Controls.Add(Me.txt_No)
        Me.GroupBox1.Controls.Add(Me.Cmd_ReportType)
        Me.GroupBox1.Controls.Add(Me.Cmd_Printer)
        Me.GroupBox1.Controls.Add(Me.Cmd_Languages)
        Me.GroupBox1.Controls.Add(Me.Cmd_Branches)
        Me.GroupBox1.Controls.Add(Me.Cmd_Drivers)
        Me.GroupBox1.Controls.Add(Me.Cmd_Tax)
        Me.GroupBox1.Controls.Add(Me.Cmd_City)
        Me.GroupBox1.Controls.Add(Me.lbl_ReportsType)
        Me.GroupBox1.Controls.Add(Me.txt_ArName)
        Me.GroupBox1.Controls.Add(Me.lbl_Printer)
        Me.GroupBox1.Controls.Add(Me.lbl_City)
        Me.GroupBox1.Controls.Add(Me.lbl_RegionLanguage)
        Me.GroupBox1.Controls.Add(Me.txt_EnName)
        Me.GroupBox1.Controls.Add(Me.lbl_Branch)
        Me.GroupBox1.Controls.Add(Me.lbl_RegionDelivery)
        Me.GroupBox1.Controls.Add(Me.lbl_CompanyPhone)
        Me.GroupBox1.Controls.Add(Me.lbl_DeliveryCompany)
        Me.GroupBox1.Controls.Add(Me.lbl_Tax)
        Me.GroupBox1.Controls.Add(Me.txt_DeleviryVal)
        Me.GroupBox1.Controls.Add(Me.lbl_DeliveryCost)
        Me.GroupBox1.Controls.Add(Me.txt_DeliveryCost)
        Me.GroupBox1.Controls.Add(Me.lbl_DeliveryValue)
        Me.GroupBox1.Controls.Add(Me.txt_CompanyPhone)
        Me.GroupBox1.Controls.Add(Me.txt_DeliveryCompany)
        Me.GroupBox1.Controls.Add(Me.lbl_EnName)
        Me.GroupBox1.Controls.Add(Me.lbl_ArName)
        Me.GroupBox1.Controls.Add(Me.lbl_No)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Cmd_ZIPCODE
        '
        Me.Cmd_ZIPCODE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmd_ZIPCODE.FormattingEnabled = True
        resources.ApplyResources(Me.Cmd_ZIPCODE, "Cmd_ZIPCODE")
        Me.Cmd_ZIPCODE.Name = "Cmd_ZIPCODE"
        '
        'lbl_ZipCode
        '
        resources.ApplyResources(Me.lbl_ZipCode, "lbl_ZipCode")
        Me.lbl_ZipCode.Name = "lbl_ZipCode"
        Me.lbl_ZipCode.TabStop = True
        '
        'lbl_PrintCount
        '
        Me.lbl_PrintCount.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_PrintCount, "lbl_PrintCount")
        Me.lbl_PrintCount.Name = "lbl_PrintCount"
        '
        'txt_CopyCount
        '
        Me.txt_CopyCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_CopyCount, "txt_CopyCount")
        Me.txt_CopyCount.Name = "txt_CopyCount"
        '
        'CB_RegionsIsActive
        '
        resources.ApplyResources(Me.CB_RegionsIsActive, "CB_RegionsIsActive")
        Me.CB_RegionsIsActive.ImageKey = My.Resources.ArResources.PrintByCat
        Me.CB_RegionsIsActive.Name = "CB_RegionsIsActive"
        Me.CB_RegionsIsActive.UseVisualStyleBackColor = True
        '
        'CB_CalculateDeliveryCostInSalesReport
        '
        resources.ApplyResources(Me.CB_CalculateDeliveryCostInSalesReport, "CB_CalculateDeliveryCostInSalesReport")
        Me.CB_CalculateDeliveryCostInSalesReport.ImageKey = My.Resources.ArResources.PrintByCat
        Me.CB_CalculateDeliveryCostInSalesReport.Name = "CB_CalculateDeliveryCostInSalesReport"
        Me.CB_CalculateDeliveryCostInSalesReport.UseVisualStyleBackColor = True
        '
        'CB_CalculateDeliveryValueinSalesReport
        '
        resources.ApplyResources(Me.CB_CalculateDeliveryValueinSalesReport, "CB_CalculateDeliveryValueinSalesReport")
        Me.CB_CalculateDeliveryValueinSalesReport.ImageKey = My.Resources.ArResources.PrintByCat
        Me.CB_CalculateDeliveryValueinSalesReport.Name = "CB_CalculateDeliveryValueinSalesReport"
        Me.CB_CalculateDeliveryValueinSalesReport.UseVisualStyleBackColor = True
        '
        'TreeRegion
        '
        resources.ApplyResources(Me.TreeRegion, "TreeRegion")
        Me.TreeRegion.Name = "TreeRegion"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btn_StripDelete, Me.ToolStripSeparator11, Me.btn_StripSave, Me.ToolStripSeparator14, Me.btn_StripRefresh, Me.ToolStripSeparator16, Me.btn_Keyboard1, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.TabStop = True
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Tag = My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        Me.btn_StripUpdate.Tag = My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        Me.btn_StripDelete.Tag = My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        Me.btn_StripSave.Tag = My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        Me.btn_StripRefresh.Tag = My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'btn_Keyboard1
        '
        resources.ApplyResources(Me.btn_Keyboard1, "btn_Keyboard1")
        Me.btn_Keyboard1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_Keyboard1.Name = "btn_Keyboard1"
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        Me.btn_StripExit.Tag = My.Resources.ArResources.PrintByCat
        '
        'Cmd_ReportType
        '
        Me.Cmd_ReportType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Cmd_ReportType, "Cmd_ReportType")
        Me.Cmd_ReportType.FormattingEnabled = True
        Me.Cmd_ReportType.Items.AddRange(New Object() {resources.GetString("Cmd_ReportType.Items"), resources.GetString("Cmd_ReportType.Items1")})
        Me.Cmd_ReportType.Name = "Cmd_ReportType"
        '
        'Cmd_Printer
        '
        Me.Cmd_Printer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Cmd_Printer, "Cmd_Printer")
        Me.Cmd_Printer.FormattingEnabled = True
        Me.Cmd_Printer.Name = "Cmd_Printer"
        '
        'Cmd_Languages
        '
        Me.Cmd_Languages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Cmd_Languages, "Cmd_Languages")
        Me.Cmd_Languages.FormattingEnabled = True
        Me.Cmd_Languages.Items.AddRange(New Object() {resources.GetString("Cmd_Languages.Items"), resources.GetString("Cmd_Languages.Items1")})
        Me.Cmd_Languages.Name = "Cmd_Languages"
        '
        'Cmd_Branches
        '
        Me.Cmd_Branches.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Cmd_Branches, "Cmd_Branches")
        Me.Cmd_Branches.FormattingEnabled = True
        Me.Cmd_Branches.Name = "Cmd_Branches"
        '
        'Cmd_Drivers
        '
        Me.Cmd_Drivers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Cmd_Drivers, "Cmd_Drivers")
        Me.Cmd_Drivers.FormattingEnabled = True
        Me.Cmd_Drivers.Name = "Cmd_Drivers"
        '
        'Cmd_Tax
        '
        Me.Cmd_Tax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Cmd_Tax, "Cmd_Tax")
        Me.Cmd_Tax.FormattingEnabled = True
        Me.Cmd_Tax.Name = "Cmd_Tax"
        '
        'lbl_ReportsType
        '
        Me.lbl_ReportsType.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_ReportsType, "lbl_ReportsType")
        Me.lbl_ReportsType.Name = "lbl_ReportsType"
        '
        'lbl_Printer
        '
        Me.lbl_Printer.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_Printer, "lbl_Printer")
        Me.lbl_Printer.Name = "lbl_Printer"
        '
        'lbl_RegionLanguage
        '
        Me.lbl_RegionLanguage.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_RegionLanguage, "lbl_RegionLanguage")
        Me.lbl_RegionLanguage.Name = "lbl_RegionLanguage"
        '
        'lbl_Branch
        '
        Me.lbl_Branch.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_Branch, "lbl_Branch")
        Me.lbl_Branch.Name = "lbl_Branch"
        '
        'lbl_RegionDelivery
        '
        Me.lbl_RegionDelivery.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_RegionDelivery, "lbl_RegionDelivery")
        Me.lbl_RegionDelivery.Name = "lbl_RegionDelivery"
        '
        'lbl_CompanyPhone
        '
        Me.lbl_CompanyPhone.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_CompanyPhone, "lbl_CompanyPhone")
        Me.lbl_CompanyPhone.Name = "lbl_CompanyPhone"
        '
        'lbl_DeliveryCompany
        '
        Me.lbl_DeliveryCompany.ImageKey = My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_DeliveryCompany, "lbl_DeliveryCompany")
        Me.lbl_DeliveryCompany.Name = "lbl_DeliveryCompany"
        '
        'txt_CompanyPhone
        '
        Me.txt_CompanyPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_CompanyPhone, "txt_CompanyPhone")
        Me.txt_CompanyPhone.Name = "txt_CompanyPhone"
        '
        'Frm_Region
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.Name = "Frm_Region"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_City As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_ArName As System.Windows.Forms.Label
    Friend WithEvents txt_ArName As System.Windows.Forms.TextBox
    Friend WithEvents txt_EnName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EnName As System.Windows.Forms.Label
    Friend WithEvents txt_DeleviryVal As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DeliveryValue As System.Windows.Forms.Label
    Friend WithEvents txt_DeliveryCost As System.Windows.Forms.TextBox
    Friend WithEvents lbl_DeliveryCost As System.Windows.Forms.Label
    Friend WithEvents txt_DeliveryCompany As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Tax As System.Windows.Forms.Label
    Friend WithEvents Cmd_City As System.Windows.Forms.ComboBox
    Friend WithEvents txt_No As System.Windows.Forms.TextBox
    Friend WithEvents lbl_No As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TreeRegion As System.Windows.Forms.TreeView
    Friend WithEvents Cmd_Branches As System.Windows.Forms.ComboBox
    Friend WithEvents Cmd_Drivers As System.Windows.Forms.ComboBox
    Friend WithEvents Cmd_Tax As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Branch As System.Windows.Forms.Label
    Friend WithEvents lbl_RegionDelivery As System.Windows.Forms.Label
    Friend WithEvents lbl_CompanyPhone As System.Windows.Forms.Label
    Friend WithEvents lbl_DeliveryCompany As System.Windows.Forms.Label
    Friend WithEvents txt_CompanyPhone As System.Windows.Forms.TextBox
    Friend WithEvents CB_CalculateDeliveryCostInSalesReport As CheckBox
    Friend WithEvents CB_CalculateDeliveryValueinSalesReport As CheckBox
    Friend WithEvents lbl_PrintCount As Label
    Friend WithEvents txt_CopyCount As TextBox
    Friend WithEvents CB_RegionsIsActive As CheckBox
    Friend WithEvents Cmd_ReportType As ComboBox
    Friend WithEvents Cmd_Printer As ComboBox
    Friend WithEvents Cmd_Languages As ComboBox
    Friend WithEvents lbl_ReportsType As Label
    Friend WithEvents lbl_Printer As Label
    Friend WithEvents lbl_RegionLanguage As Label
    Friend WithEvents lbl_ZipCode As LinkLabel
    Friend WithEvents Cmd_ZIPCODE As ComboBox
    Friend WithEvents btn_Keyboard1 As ToolStripButton
End Class
