Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.lbl_GenDefen = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_CompanyInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemمعلوماتالفروع = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.معلوماتالمستودعToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.معلوماتالنقاطToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.معلوماتالضرائبToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.استيرادمناكسلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbUnitsDefinition = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.الضرائبToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.تعريفنسبالربحToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.إعداداتالخدمةToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.بطاقاتالائتمانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeginCashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.فتحواغلاقنقطةToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.استعلامالنقدToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ترحيلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.العقودToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مجموعةالعميلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.العميلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.التذكيراتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالمحافظةToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالمناطقToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemZIPCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالأشخاصToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالموظفينToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريففئاتالموظفينToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالموظفينToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.دوامالموظفينToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashDrawar = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالموردينToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالعملاءToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.فئاتالعملاءToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالعملاءToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالشركاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مراسلةالعملاءToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.صورالاعفاءالضريبيToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مندوبينالمبيعاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالمجموعاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.المجموعاتالرئيسيةللموادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.المجموعاتالفرعيةللموادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.مجموعاتتعملباللمسToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.إضافةموادلمجموعاتاللمسToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.معلوماتالموادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالموادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.طباعةباركودالموادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.معاملتحويلالموادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.التقاريرToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.الموادالملحقةToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovingQtyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintBarcodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.الموادالبديلةToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ملاحظاتالموادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateBranchsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferBranchsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مبيعاتالفروعToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.البيعToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مردودمبيعاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.عرضسعرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.كشفحسابعميلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تسديدذمةعميلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GiftVoucherMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripCustomerAccunt = New System.Windows.Forms.ToolStripMenuItem()
        Me.الاقساطToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ادخالالاقساطToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.كشفالاقساطToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تقريرالانتظارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.العروضToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.إنشاءالعرضToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.تفاصيلالعروضToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.كسفحسابموردToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تسديدذمةموردToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.طلبشراءToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.فاتورةمشترياتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مردودمشترياتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.التقاريرToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NetTaxReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.المشترياتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.الترحيلالىالمحاسبةToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterExpensesType = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterExpenses = New System.Windows.Forms.ToolStripMenuItem()
        Me.تقاريرالمصاريفToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ضبطموادالميزانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.صلاحياتالمستخدمينToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.إعداداتنقاطالبيعToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupDataMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.اعداداتشاشاتالطلباتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScaleSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.أعداداتطولاتالبلياردToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مجموعــاتالطـاولاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.أعداداتالطاولاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.احصائياتالمبيعاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالبنوكToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالفروعToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.دفاترالشيكاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.إصدارشيكToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.استلامشيكToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.متابعةالشيكاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تقاريرالشيكاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.الموادالراكدةToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.الموادالمربحةToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.صلاحيةالموادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.كشفدوامالموظفينToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.موادمرشحةللعروضToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.جردالموادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.كشفحركةمادةToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.الدعمالفنيToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تسجيلالنسخةToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.الإتصالبالوكيلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.الاتصالبالوكيلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.التدريبToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.التعريفاتالعامةToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالأشخاصToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعريفالمجموعاتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.الدعمالفنيToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.الدعمالفنيToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.الموادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.العروضToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.الذممToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.الشيكاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.المصاريفToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.الإعداداتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.التقاريرToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.الدعمالفنيToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.زيارةموقعناToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.الايجاراتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Rental = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn_PurchaseReportMaker = New System.Windows.Forms.Button()
        Me.btnInvoice = New System.Windows.Forms.Button()
        Me.btn_UserInformation = New System.Windows.Forms.Button()
        Me.btn_SettingPrograme = New System.Windows.Forms.Button()
        Me.btn_Products = New System.Windows.Forms.Button()
        Me.btn_SalesReport = New System.Windows.Forms.Button()
        Me.btn_Pucchase = New System.Windows.Forms.Button()
        Me.btn_Tranning = New System.Windows.Forms.Button()
        Me.TimerScreen1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblInvoiceNumber = New System.Windows.Forms.Label()
        Me.flag = New System.Windows.Forms.Label()
        Me.Btn_Accounting = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btn_KeyBoard = New System.Windows.Forms.Button()
        Me.btn_SalesAccounting = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.gv_data = New System.Windows.Forms.DataGridView()
        Me.Col_S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_Alerts = New System.Windows.Forms.PictureBox()
        Me.DataSet11 = New QuaneTec.DataSet16()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MenuStrip1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.gv_data, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Btn_Alerts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_GenDefen, Me.تعريفالأشخاصToolStripMenuItem, Me.تعريفالمجموعاتToolStripMenuItem, Me.معلوماتالموادToolStripMenuItem, Me.BranchsMenuItem, Me.ToolStripMenuItem4, Me.العروضToolStripMenuItem, Me.ToolStripMenuItem2, Me.PurchMenuItem, Me.ToolStripMenuItem11, Me.ToolStripMenuItem1, Me.ToolStripMenuItem7, Me.ToolStripMenuItem6, Me.ToolStripMenuItem3, Me.الدعمالفنيToolStripMenuItem, Me.التدريبToolStripMenuItem, Me.الايجاراتToolStripMenuItem, Me.SetupScreenToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'lbl_GenDefen
        '
        Me.lbl_GenDefen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_CompanyInfo, Me.ToolStripSeparator2, Me.ToolStripMenuItemمعلوماتالفروع, Me.ToolStripSeparator7, Me.معلوماتالمستودعToolStripMenuItem, Me.ToolStripSeparator3, Me.معلوماتالنقاطToolStripMenuItem, Me.معلوماتالضرائبToolStripMenuItem, Me.استيرادمناكسلToolStripMenuItem, Me.tbUnitsDefinition, Me.ToolStripSeparator12, Me.الضرائبToolStripMenuItem, Me.ToolStripSeparator4, Me.تعريفنسبالربحToolStripMenuItem, Me.ToolStripSeparator8, Me.إعداداتالخدمةToolStripMenuItem1, Me.ToolStripSeparator9, Me.بطاقاتالائتمانToolStripMenuItem, Me.ToolStripSeparator10, Me.BeginCashToolStripMenuItem, Me.ToolStripSeparator11, Me.فتحواغلاقنقطةToolStripMenuItem, Me.استعلامالنقدToolStripMenuItem, Me.ترحيلToolStripMenuItem, Me.العقودToolStripMenuItem, Me.التذكيراتToolStripMenuItem, Me.تعريفالمحافظةToolStripMenuItem, Me.تعريفالمناطقToolStripMenuItem, Me.HToolStripMenuItem, Me.ToolStripMenuItemZIPCode})
        Me.lbl_GenDefen.Name = "lbl_GenDefen"
        Me.lbl_GenDefen.ShortcutKeyDisplayString = My.Resources.ArResources.StartWorkDate
        resources.ApplyResources(Me.lbl_GenDefen, "lbl_GenDefen")
        '
        'lbl_CompanyInfo
        '
        Me.lbl_CompanyInfo.Name = "lbl_CompanyInfo"
        resources.ApplyResources(Me.lbl_CompanyInfo, "lbl_CompanyInfo")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ToolStripMenuItemمعلوماتالفروع
        '
        Me.ToolStripMenuItemمعلوماتالفروع.Name = "ToolStripMenuItemمعلوماتالفروع"
        resources.ApplyResources(Me.ToolStripMenuItemمعلوماتالفروع, "ToolStripMenuItemمعلوماتالفروع")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'معلوماتالمستودعToolStripMenuItem
        '
        Me.معلوماتالمستودعToolStripMenuItem.Name = "معلوماتالمستودعToolStripMenuItem"
        resources.ApplyResources(Me.معلوماتالمستودعToolStripMenuItem, "معلوماتالمستودعToolStripMenuItem")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'معلوماتالنقاطToolStripMenuItem
        '
        Me.معلوماتالنقاطToolStripMenuItem.Name = "معلوماتالنقاطToolStripMenuItem"
        resources.ApplyResources(Me.معلوماتالنقاطToolStripMenuItem, "معلوماتالنقاطToolStripMenuItem")
        '
        'معلوماتالضرائبToolStripMenuItem
        '
        Me.معلوماتالضرائبToolStripMenuItem.Name = "معلوماتالضرائبToolStripMenuItem"
        resources.ApplyResources(Me.معلوماتالضرائبToolStripMenuItem, "معلوماتالضرائبToolStripMenuItem")
        '
        'استيرادمناكسلToolStripMenuItem
        '
        Me.استيرادمناكسلToolStripMenuItem.Name = "استيرادمناكسلToolStripMenuItem"
        resources.ApplyResources(Me.استيرادمناكسلToolStripMenuItem, "استيرادمناكسلToolStripMenuItem")
        '
        'tbUnitsDefinition
        '
        Me.tbUnitsDefinition.Name = "tbUnitsDefinition"
        resources.ApplyResources(Me.tbUnitsDefinition, "tbUnitsDefinition")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'الضرائبToolStripMenuItem
        '
        Me.الضرائبToolStripMenuItem.Name = "الضرائبToolStripMenuItem"
        resources.ApplyResources(Me.الضرائبToolStripMenuItem, "الضرائبToolStripMenuItem")
        Me.الضرائبToolStripMenuItem.Tag = My.Resources.EnResources.SettingPrograme
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'تعريفنسبالربحToolStripMenuItem
        '
        Me.تعريفنسبالربحToolStripMenuItem.Name = "تعريفنسبالربحToolStripMenuItem"
        resources.ApplyResources(Me.تعريفنسبالربحToolStripMenuItem, "تعريفنسبالربحToolStripMenuItem")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'إعداداتالخدمةToolStripMenuItem1
        '
        Me.إعداداتالخدمةToolStripMenuItem1.Name = "إعداداتالخدمةToolStripMenuItem1"
        resources.ApplyResources(Me.إعداداتالخدمةToolStripMenuItem1, "إعداداتالخدمةToolStripMenuItem1")
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'بطاقاتالائتمانToolStripMenuItem
        '
        Me.بطاقاتالائتمانToolStripMenuItem.Name = "بطاقاتالائتمانToolStripMenuItem"
        resources.ApplyResources(Me.بطاقاتالائتمانToolStripMenuItem, "بطاقاتالائتمانToolStripMenuItem")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'BeginCashToolStripMenuItem
        '
        Me.BeginCashToolStripMenuItem.Name = "BeginCashToolStripMenuItem"
        resources.ApplyResources(Me.BeginCashToolStripMenuItem, "BeginCashToolStripMenuItem")
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'فتحواغلاقنقطةToolStripMenuItem
        '
        Me.فتحواغلاقنقطةToolStripMenuItem.Name = "فتحواغلاقنقطةToolStripMenuItem"
        resources.ApplyResources(Me.فتحواغلاقنقطةToolStripMenuItem, "فتحواغلاقنقطةToolStripMenuItem")
        '
        'استعلامالنقدToolStripMenuItem
        '
        Me.استعلامالنقدToolStripMenuItem.Name = "استعلامالنقدToolStripMenuItem"
        resources.ApplyResources(Me.استعلامالنقدToolStripMenuItem, "استعلامالنقدToolStripMenuItem")
        '
        'ترحيلToolStripMenuItem
        '
        Me.ترحيلToolStripMenuItem.Name = "ترحيلToolStripMenuItem"
        resources.ApplyResources(Me.ترحيلToolStripMenuItem, "ترحيلToolStripMenuItem")
        '
        'العقودToolStripMenuItem
        '
        Me.العقودToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.مجموعةالعميلToolStripMenuItem, Me.العميلToolStripMenuItem})
        Me.العقودToolStripMenuItem.Name = "العقودToolStripMenuItem"
        resources.ApplyResources(Me.العقودToolStripMenuItem, "العقودToolStripMenuItem")
        '
        'مجموعةالعميلToolStripMenuItem
        '
        Me.مجموعةالعميلToolStripMenuItem.Name = "مجموعةالعميلToolStripMenuItem"
        resources.ApplyResources(Me.مجموعةالعميلToolStripMenuItem, "مجموعةالعميلToolStripMenuItem")
        '
        'العميلToolStripMenuItem
        '
        Me.العميلToolStripMenuItem.Name = "العميلToolStripMenuItem"
        resources.ApplyResources(Me.العميلToolStripMenuItem, "العميلToolStripMenuItem")
        '
        'التذكيراتToolStripMenuItem
        '
        Me.التذكيراتToolStripMenuItem.Name = "التذكيراتToolStripMenuItem"
        resources.ApplyResources(Me.التذكيراتToolStripMenuItem, "التذكيراتToolStripMenuItem")
        '
        'تعريفالمحافظةToolStripMenuItem
        '
        Me.تعريفالمحافظةToolStripMenuItem.Name = "تعريفالمحافظةToolStripMenuItem"
        resources.ApplyResources(Me.تعريفالمحافظةToolStripMenuItem, "تعريفالمحافظةToolStripMenuItem")
        '
        'تعريفالمناطقToolStripMenuItem
        '
        Me.تعريفالمناطقToolStripMenuItem.Name = "تعريفالمناطقToolStripMenuItem"
        resources.ApplyResources(Me.تعريفالمناطقToolStripMenuItem, "تعريفالمناطقToolStripMenuItem")
        '
        'HToolStripMenuItem
        '
        Me.HToolStripMenuItem.Name = "HToolStripMenuItem"
        resources.ApplyResources(Me.HToolStripMenuItem, "HToolStripMenuItem")
        '
        'ToolStripMenuItemZIPCode
        '
        Me.ToolStripMenuItemZIPCode.Name = "ToolStripMenuItemZIPCode"
        resources.ApplyResources(Me.ToolStripMenuItemZIPCode, "ToolStripMenuItemZIPCode")
        '
        'تعريفالأشخاصToolStripMenuItem
        '
        Me.تعريفالأشخاصToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تعريفالموظفينToolStripMenuItem, Me.تعريفالموردينToolStripMenuItem, Me.تعريفالعملاءToolStripMenuItem, Me.صورالاعفاءالضريبيToolStripMenuItem, Me.مندوبينالمبيعاتToolStripMenuItem})
        Me.تعريفالأشخاصToolStripMenuItem.Name = "تعريفالأشخاصToolStripMenuItem"
        resources.ApplyResources(Me.تعريفالأشخاصToolStripMenuItem, "تعريفالأشخاصToolStripMenuItem")
        '
        'تعريفالموظفينToolStripMenuItem
        '
        Me.تعريفالموظفينToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تعريففئاتالموظفينToolStripMenuItem, Me.تعريفالموظفينToolStripMenuItem1, Me.دوامالموظفينToolStripMenuItem, Me.CashDrawar})
        Me.تعريفالموظفينToolStripMenuItem.Name = "تعريفالموظفينToolStripMenuItem"
        resources.ApplyResources(Me.تعريفالموظفينToolStripMenuItem, "تعريفالموظفينToolStripMenuItem")
        '
        'تعريففئاتالموظفينToolStripMenuItem
        '
        Me.تعريففئاتالموظفينToolStripMenuItem.Name = "تعريففئاتالموظفينToolStripMenuItem"
        resources.ApplyResources(Me.تعريففئاتالموظفينToolStripMenuItem, "تعريففئاتالموظفينToolStripMenuItem")
        '
        'تعريفالموظفينToolStripMenuItem1
        '
        Me.تعريفالموظفينToolStripMenuItem1.Name = "تعريفالموظفينToolStripMenuItem1"
        resources.ApplyResources(Me.تعريفالموظفينToolStripMenuItem1, "تعريفالموظفينToolStripMenuItem1")
        '
        'دوامالموظفينToolStripMenuItem
        '
        Me.دوامالموظفينToolStripMenuItem.Name = "دوامالموظفينToolStripMenuItem"
        resources.ApplyResources(Me.دوامالموظفينToolStripMenuItem, "دوامالموظفينToolStripMenuItem")
        '
        'CashDrawar
        '
        Me.CashDrawar.Name = "CashDrawar"
        resources.ApplyResources(Me.CashDrawar, "CashDrawar")
        '
        'تعريفالموردينToolStripMenuItem
        '
        Me.تعريفالموردينToolStripMenuItem.Name = "تعريفالموردينToolStripMenuItem"
        resources.ApplyResources(Me.تعريفالموردينToolStripMenuItem, "تعريفالموردينToolStripMenuItem")
        '
        'تعريفالعملاءToolStripMenuItem
        '
        Me.تعريفالعملاءToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.فئاتالعملاءToolStripMenuItem, Me.تعريفالعملاءToolStripMenuItem1, Me.تعريفالشركاتToolStripMenuItem, Me.مراسلةالعملاءToolStripMenuItem})
        Me.تعريفالعملاءToolStripMenuItem.Name = "تعريفالعملاءToolStripMenuItem"
        resources.ApplyResources(Me.تعريفالعملاءToolStripMenuItem, "تعريفالعملاءToolStripMenuItem")
        '
        'فئاتالعملاءToolStripMenuItem
        '
        Me.فئاتالعملاءToolStripMenuItem.Name = "فئاتالعملاءToolStripMenuItem"
        resources.ApplyResources(Me.فئاتالعملاءToolStripMenuItem, "فئاتالعملاءToolStripMenuItem")
        '
        'تعريفالعملاءToolStripMenuItem1
        '
        Me.تعريفالعملاءToolStripMenuItem1.Name = "تعريفالعملاءToolStripMenuItem1"
        resources.ApplyResources(Me.تعريفالعملاءToolStripMenuItem1, "تعريفالعملاءToolStripMenuItem1")
        '
        'تعريفالشركاتToolStripMenuItem
        '
        Me.تعريفالشركاتToolStripMenuItem.Name = "تعريفالشركاتToolStripMenuItem"
        resources.ApplyResources(Me.تعريفالشركاتToolStripMenuItem, "تعريفالشركاتToolStripMenuItem")
        '
        'مراسلةالعملاءToolStripMenuItem
        '
        Me.مراسلةالعملاءToolStripMenuItem.Name = "مراسلةالعملاءToolStripMenuItem"
        resources.ApplyResources(Me.مراسلةالعملاءToolStripMenuItem, "مراسلةالعملاءToolStripMenuItem")
        '
        'صورالاعفاءالضريبيToolStripMenuItem
        '
        Me.صورالاعفاءالضريبيToolStripMenuItem.Name = "صورالاعفاءالضريبيToolStripMenuItem"
        resources.ApplyResources(Me.صورالاعفاءالضريبيToolStripMenuItem, "صورالاعفاءالضريبيToolStripMenuItem")
        '
        'مندوبينالمبيعاتToolStripMenuItem
        '
        Me.مندوبينالمبيعاتToolStripMenuItem.Name = "مندوبينالمبيعاتToolStripMenuItem"
        resources.ApplyResources(Me.مندوبينالمبيعاتToolStripMenuItem, "مندوبينالمبيعاتToolStripMenuItem")
        '
        'تعريفالمجموعاتToolStripMenuItem
        '
        Me.تعريفالمجموعاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.المجموعاتالرئيسيةللموادToolStripMenuItem, Me.المجموعاتالفرعيةللموادToolStripMenuItem, Me.ToolStripSeparator5, Me.مجموعاتتعملباللمسToolStripMenuItem, Me.إضافةموادلمجموعاتاللمسToolStripMenuItem})
        Me.تعريفالمجموعاتToolStripMenuItem.Name = "تعريفالمجموعاتToolStripMenuItem"
        resources.ApplyResources(Me.تعريفالمجموعاتToolStripMenuItem, "تعريفالمجموعاتToolStripMenuItem")
        '
        'المجموعاتالرئيسيةللموادToolStripMenuItem
        '
        Me.المجموعاتالرئيسيةللموادToolStripMenuItem.Name = "المجموعاتالرئيسيةللموادToolStripMenuItem"
        resources.ApplyResources(Me.المجموعاتالرئيسيةللموادToolStripMenuItem, "المجموعاتالرئيسيةللموادToolStripMenuItem")
        '
        'المجموعاتالفرعيةللموادToolStripMenuItem
        '
        Me.المجموعاتالفرعيةللموادToolStripMenuItem.Name = "المجموعاتالفرعيةللموادToolStripMenuItem"
        resources.ApplyResources(Me.المجموعاتالفرعيةللموادToolStripMenuItem, "المجموعاتالفرعيةللموادToolStripMenuItem")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'مجموعاتتعملباللمسToolStripMenuItem
        '
        Me.مجموعاتتعملباللمسToolStripMenuItem.Name = "مجموعاتتعملباللمسToolStripMenuItem"
        resources.ApplyResources(Me.مجموعاتتعملباللمسToolStripMenuItem, "مجموعاتتعملباللمسToolStripMenuItem")
        '
        'إضافةموادلمجموعاتاللمسToolStripMenuItem
        '
        Me.إضافةموادلمجموعاتاللمسToolStripMenuItem.Name = "إضافةموادلمجموعاتاللمسToolStripMenuItem"
        resources.ApplyResources(Me.إضافةموادلمجموعاتاللمسToolStripMenuItem, "إضافةموادلمجموعاتاللمسToolStripMenuItem")
        '
        'معلوماتالموادToolStripMenuItem
        '
        Me.معلوماتالموادToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تعريفالموادToolStripMenuItem, Me.طباعةباركودالموادToolStripMenuItem, Me.معاملتحويلالموادToolStripMenuItem, Me.التقاريرToolStripMenuItem3, Me.الموادالملحقةToolStripMenuItem, Me.MovingQtyMenuItem, Me.PrintBarcodeToolStripMenuItem, Me.الموادالبديلةToolStripMenuItem, Me.ملاحظاتالموادToolStripMenuItem})
        Me.معلوماتالموادToolStripMenuItem.Name = "معلوماتالموادToolStripMenuItem"
        resources.ApplyResources(Me.معلوماتالموادToolStripMenuItem, "معلوماتالموادToolStripMenuItem")
        '
        'تعريفالموادToolStripMenuItem
        '
        Me.تعريفالموادToolStripMenuItem.Name = "تعريفالموادToolStripMenuItem"
        resources.ApplyResources(Me.تعريفالموادToolStripMenuItem, "تعريفالموادToolStripMenuItem")
        '
        'طباعةباركودالموادToolStripMenuItem
        '
        Me.طباعةباركودالموادToolStripMenuItem.Name = "طباعةباركودالموادToolStripMenuItem"
        resources.ApplyResources(Me.طباعةباركودالموادToolStripMenuItem, "طباعةباركودالموادToolStripMenuItem")
        '
        'معاملتحويلالموادToolStripMenuItem
        '
        Me.معاملتحويلالموادToolStripMenuItem.Name = "معاملتحويلالموادToolStripMenuItem"
        resources.ApplyResources(Me.معاملتحويلالموادToolStripMenuItem, "معاملتحويلالموادToolStripMenuItem")
        '
        'التقاريرToolStripMenuItem3
        '
        Me.التقاريرToolStripMenuItem3.Name = "التقاريرToolStripMenuItem3"
        resources.ApplyResources(Me.التقاريرToolStripMenuItem3, "التقاريرToolStripMenuItem3")
        '
        'الموادالملحقةToolStripMenuItem
        '
        Me.الموادالملحقةToolStripMenuItem.Name = "الموادالملحقةToolStripMenuItem"
        resources.ApplyResources(Me.الموادالملحقةToolStripMenuItem, "الموادالملحقةToolStripMenuItem")
        '
        'MovingQtyMenuItem
        '
        Me.MovingQtyMenuItem.Name = "MovingQtyMenuItem"
        resources.ApplyResources(Me.MovingQtyMenuItem, "MovingQtyMenuItem")
        '
        'PrintBarcodeToolStripMenuItem
        '
        Me.PrintBarcodeToolStripMenuItem.Name = "PrintBarcodeToolStripMenuItem"
        resources.ApplyResources(Me.PrintBarcodeToolStripMenuItem, "PrintBarcodeToolStripMenuItem")
        '
        'الموادالبديلةToolStripMenuItem
        '
        resources.ApplyResources(Me.الموادالبديلةToolStripMenuItem, "الموادالبديلةToolStripMenuItem")
        Me.الموادالبديلةToolStripMenuItem.Name = "الموادالبديلةToolStripMenuItem"
        '
        'ملاحظاتالموادToolStripMenuItem
        '
        Me.ملاحظاتالموادToolStripMenuItem.Name = "ملاحظاتالموادToolStripMenuItem"
        resources.ApplyResources(Me.ملاحظاتالموادToolStripMenuItem, "ملاحظاتالموادToolStripMenuItem")
        '
        'BranchsMenuItem
        '
        Me.BranchsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateBranchsMenuItem, Me.TransferBranchsMenuItem, Me.مبيعاتالفروعToolStripMenuItem1})
        Me.BranchsMenuItem.Name = "BranchsMenuItem"
        resources.ApplyResources(Me.BranchsMenuItem, "BranchsMenuItem")
        '
        'UpdateBranchsMenuItem
        '
        Me.UpdateBranchsMenuItem.Name = "UpdateBranchsMenuItem"
        resources.ApplyResources(Me.UpdateBranchsMenuItem, "UpdateBranchsMenuItem")
        '
        'TransferBranchsMenuItem
        '
        Me.TransferBranchsMenuItem.Name = "TransferBranchsMenuItem"
        resources.ApplyResources(Me.TransferBranchsMenuItem, "TransferBranchsMenuItem")
        '
        'مبيعاتالفروعToolStripMenuItem1
        '
        Me.مبيعاتالفروعToolStripMenuItem1.Name = "مبيعاتالفروعToolStripMenuItem1"
        resources.ApplyResources(Me.مبيعاتالفروعToolStripMenuItem1, "مبيعاتالفروعToolStripMenuItem1")
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.البيعToolStripMenuItem, Me.مردودمبيعاتToolStripMenuItem, Me.عرضسعرToolStripMenuItem, Me.كشفحسابعميلToolStripMenuItem, Me.تسديدذمةعميلToolStripMenuItem, Me.GiftVoucherMenuItem, Me.ToolStripCustomerAccunt, Me.الاقساطToolStripMenuItem, Me.تقريرالانتظارToolStripMenuItem})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
        '
        'البيعToolStripMenuItem
        '
        Me.البيعToolStripMenuItem.Name = "البيعToolStripMenuItem"
        resources.ApplyResources(Me.البيعToolStripMenuItem, "البيعToolStripMenuItem")
        '
        'مردودمبيعاتToolStripMenuItem
        '
        Me.مردودمبيعاتToolStripMenuItem.Name = "مردودمبيعاتToolStripMenuItem"
        resources.ApplyResources(Me.مردودمبيعاتToolStripMenuItem, "مردودمبيعاتToolStripMenuItem")
        '
        'عرضسعرToolStripMenuItem
        '
        Me.عرضسعرToolStripMenuItem.Name = "عرضسعرToolStripMenuItem"
        resources.ApplyResources(Me.عرضسعرToolStripMenuItem, "عرضسعرToolStripMenuItem")
        '
        'كشفحسابعميلToolStripMenuItem
        '
        Me.كشفحسابعميلToolStripMenuItem.Name = "كشفحسابعميلToolStripMenuItem"
        resources.ApplyResources(Me.كشفحسابعميلToolStripMenuItem, "كشفحسابعميلToolStripMenuItem")
        '
        'تسديدذمةعميلToolStripMenuItem
        '
        Me.تسديدذمةعميلToolStripMenuItem.Name = "تسديدذمةعميلToolStripMenuItem"
        resources.ApplyResources(Me.تسديدذمةعميلToolStripMenuItem, "تسديدذمةعميلToolStripMenuItem")
        '
        'GiftVoucherMenuItem
        '
        Me.GiftVoucherMenuItem.Name = "GiftVoucherMenuItem"
        resources.ApplyResources(Me.GiftVoucherMenuItem, "GiftVoucherMenuItem")
        '
        'ToolStripCustomerAccunt
        '
        Me.ToolStripCustomerAccunt.Name = "ToolStripCustomerAccunt"
        resources.ApplyResources(Me.ToolStripCustomerAccunt, "ToolStripCustomerAccunt")
        '
        'الاقساطToolStripMenuItem
        '
        Me.الاقساطToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ادخالالاقساطToolStripMenuItem, Me.كشفالاقساطToolStripMenuItem})
        Me.الاقساطToolStripMenuItem.Name = "الاقساطToolStripMenuItem"
        resources.ApplyResources(Me.الاقساطToolStripMenuItem, "الاقساطToolStripMenuItem")
        '
        'ادخالالاقساطToolStripMenuItem
        '
        Me.ادخالالاقساطToolStripMenuItem.Name = "ادخالالاقساطToolStripMenuItem"
        resources.ApplyResources(Me.ادخالالاقساطToolStripMenuItem, "ادخالالاقساطToolStripMenuItem")
        '
        'كشفالاقساطToolStripMenuItem
        '
        Me.كشفالاقساطToolStripMenuItem.Name = "كشفالاقساطToolStripMenuItem"
        resources.ApplyResources(Me.كشفالاقساطToolStripMenuItem, "كشفالاقساطToolStripMenuItem")
        '
        'تقريرالانتظارToolStripMenuItem
        '
        Me.تقريرالانتظارToolStripMenuItem.Name = "تقريرالانتظارToolStripMenuItem"
        resources.ApplyResources(Me.تقريرالانتظارToolStripMenuItem, "تقريرالانتظارToolStripMenuItem")
        '
        'العروضToolStripMenuItem
        '
        Me.العروضToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.إنشاءالعرضToolStripMenuItem, Me.ToolStripSeparator1, Me.تفاصيلالعروضToolStripMenuItem})
        Me.العروضToolStripMenuItem.Name = "العروضToolStripMenuItem"
        resources.ApplyResources(Me.العروضToolStripMenuItem, "العروضToolStripMenuItem")
        '
        'إنشاءالعرضToolStripMenuItem
        '
        Me.إنشاءالعرضToolStripMenuItem.Name = "إنشاءالعرضToolStripMenuItem"
        resources.ApplyResources(Me.إنشاءالعرضToolStripMenuItem, "إنشاءالعرضToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'تفاصيلالعروضToolStripMenuItem
        '
        Me.تفاصيلالعروضToolStripMenuItem.Name = "تفاصيلالعروضToolStripMenuItem"
        resources.ApplyResources(Me.تفاصيلالعروضToolStripMenuItem, "تفاصيلالعروضToolStripMenuItem")
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.كسفحسابموردToolStripMenuItem, Me.تسديدذمةموردToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'كسفحسابموردToolStripMenuItem
        '
        Me.كسفحسابموردToolStripMenuItem.Name = "كسفحسابموردToolStripMenuItem"
        resources.ApplyResources(Me.كسفحسابموردToolStripMenuItem, "كسفحسابموردToolStripMenuItem")
        '
        'تسديدذمةموردToolStripMenuItem
        '
        Me.تسديدذمةموردToolStripMenuItem.Name = "تسديدذمةموردToolStripMenuItem"
        resources.ApplyResources(Me.تسديدذمةموردToolStripMenuItem, "تسديدذمةموردToolStripMenuItem")
        '
        'PurchMenuItem
        '
        Me.PurchMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.طلبشراءToolStripMenuItem, Me.فاتورةمشترياتToolStripMenuItem, Me.مردودمشترياتToolStripMenuItem, Me.التقاريرToolStripMenuItem1, Me.NetTaxReportToolStripMenuItem, Me.المشترياتToolStripMenuItem})
        Me.PurchMenuItem.Name = "PurchMenuItem"
        resources.ApplyResources(Me.PurchMenuItem, "PurchMenuItem")
        '
        'طلبشراءToolStripMenuItem
        '
        Me.طلبشراءToolStripMenuItem.Name = "طلبشراءToolStripMenuItem"
        resources.ApplyResources(Me.طلبشراءToolStripMenuItem, "طلبشراءToolStripMenuItem")
        '
        'فاتورةمشترياتToolStripMenuItem
        '
        Me.فاتورةمشترياتToolStripMenuItem.Name = "فاتورةمشترياتToolStripMenuItem"
        resources.ApplyResources(Me.فاتورةمشترياتToolStripMenuItem, "فاتورةمشترياتToolStripMenuItem")
        '
        'مردودمشترياتToolStripMenuItem
        '
        Me.مردودمشترياتToolStripMenuItem.Name = "مردودمشترياتToolStripMenuItem"
        resources.ApplyResources(Me.مردودمشترياتToolStripMenuItem, "مردودمشترياتToolStripMenuItem")
        '
        'التقاريرToolStripMenuItem1
        '
        Me.التقاريرToolStripMenuItem1.Name = "التقاريرToolStripMenuItem1"
        resources.ApplyResources(Me.التقاريرToolStripMenuItem1, "التقاريرToolStripMenuItem1")
        '
        'NetTaxReportToolStripMenuItem
        '
        Me.NetTaxReportToolStripMenuItem.Name = "NetTaxReportToolStripMenuItem"
        resources.ApplyResources(Me.NetTaxReportToolStripMenuItem, "NetTaxReportToolStripMenuItem")
        '
        'المشترياتToolStripMenuItem
        '
        Me.المشترياتToolStripMenuItem.Name = "المشترياتToolStripMenuItem"
        resources.ApplyResources(Me.المشترياتToolStripMenuItem, "المشترياتToolStripMenuItem")
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.الترحيلالىالمحاسبةToolStripMenuItem})
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        resources.ApplyResources(Me.ToolStripMenuItem11, "ToolStripMenuItem11")
        '
        'الترحيلالىالمحاسبةToolStripMenuItem
        '
        Me.الترحيلالىالمحاسبةToolStripMenuItem.Name = "الترحيلالىالمحاسبةToolStripMenuItem"
        resources.ApplyResources(Me.الترحيلالىالمحاسبةToolStripMenuItem, "الترحيلالىالمحاسبةToolStripMenuItem")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnterExpensesType, Me.EnterExpenses, Me.تقاريرالمصاريفToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'EnterExpensesType
        '
        Me.EnterExpensesType.Name = "EnterExpensesType"
        resources.ApplyResources(Me.EnterExpensesType, "EnterExpensesType")
        '
        'EnterExpenses
        '
        Me.EnterExpenses.Name = "EnterExpenses"
        resources.ApplyResources(Me.EnterExpenses, "EnterExpenses")
        '
        'تقاريرالمصاريفToolStripMenuItem
        '
        Me.تقاريرالمصاريفToolStripMenuItem.Name = "تقاريرالمصاريفToolStripMenuItem"
        resources.ApplyResources(Me.تقاريرالمصاريفToolStripMenuItem, "تقاريرالمصاريفToolStripMenuItem")
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ضبطموادالميزانToolStripMenuItem, Me.صلاحياتالمستخدمينToolStripMenuItem, Me.إعداداتنقاطالبيعToolStripMenuItem, Me.BackupDataMenuItem, Me.اعداداتشاشاتالطلباتToolStripMenuItem, Me.ScaleSettingsToolStripMenuItem, Me.أعداداتطولاتالبلياردToolStripMenuItem, Me.احصائياتالمبيعاتToolStripMenuItem})
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        resources.ApplyResources(Me.ToolStripMenuItem7, "ToolStripMenuItem7")
        '
        'ضبطموادالميزانToolStripMenuItem
        '
        Me.ضبطموادالميزانToolStripMenuItem.Name = "ضبطموادالميزانToolStripMenuItem"
        resources.ApplyResources(Me.ضبطموادالميزانToolStripMenuItem, "ضبطموادالميزانToolStripMenuItem")
        '
        'صلاحياتالمستخدمينToolStripMenuItem
        '
        Me.صلاحياتالمستخدمينToolStripMenuItem.Name = "صلاحياتالمستخدمينToolStripMenuItem"
        resources.ApplyResources(Me.صلاحياتالمستخدمينToolStripMenuItem, "صلاحياتالمستخدمينToolStripMenuItem")
        '
        'إعداداتنقاطالبيعToolStripMenuItem
        '
        Me.إعداداتنقاطالبيعToolStripMenuItem.Name = "إعداداتنقاطالبيعToolStripMenuItem"
        resources.ApplyResources(Me.إعداداتنقاطالبيعToolStripMenuItem, "إعداداتنقاطالبيعToolStripMenuItem")
        '
        'BackupDataMenuItem
        '
        Me.BackupDataMenuItem.Name = "BackupDataMenuItem"
        resources.ApplyResources(Me.BackupDataMenuItem, "BackupDataMenuItem")
        '
        'اعداداتشاشاتالطلباتToolStripMenuItem
        '
        Me.اعداداتشاشاتالطلباتToolStripMenuItem.Name = "اعداداتشاشاتالطلباتToolStripMenuItem"
        resources.ApplyResources(Me.اعداداتشاشاتالطلباتToolStripMenuItem, "اعداداتشاشاتالطلباتToolStripMenuItem")
        '
        'ScaleSettingsToolStripMenuItem
        '
        Me.ScaleSettingsToolStripMenuItem.Name = "ScaleSettingsToolStripMenuItem"
        resources.ApplyResources(Me.ScaleSettingsToolStripMenuItem, "ScaleSettingsToolStripMenuItem")
        '
        'أعداداتطولاتالبلياردToolStripMenuItem
        '
        Me.أعداداتطولاتالبلياردToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.مجموعــاتالطـاولاتToolStripMenuItem, Me.أعداداتالطاولاتToolStripMenuItem})
        Me.أعداداتطولاتالبلياردToolStripMenuItem.Name = "أعداداتطولاتالبلياردToolStripMenuItem"
        resources.ApplyResources(Me.أعداداتطولاتالبلياردToolStripMenuItem, "أعداداتطولاتالبلياردToolStripMenuItem")
        '
        'مجموعــاتالطـاولاتToolStripMenuItem
        '
        Me.مجموعــاتالطـاولاتToolStripMenuItem.Name = "مجموعــاتالطـاولاتToolStripMenuItem"
        resources.ApplyResources(Me.مجموعــاتالطـاولاتToolStripMenuItem, "مجموعــاتالطـاولاتToolStripMenuItem")
        '
        'أعداداتالطاولاتToolStripMenuItem
        '
        Me.أعداداتالطاولاتToolStripMenuItem.Name = "أعداداتالطاولاتToolStripMenuItem"
        resources.ApplyResources(Me.أعداداتالطاولاتToolStripMenuItem, "أعداداتالطاولاتToolStripMenuItem")
        '
        'احصائياتالمبيعاتToolStripMenuItem
        '
        Me.احصائياتالمبيعاتToolStripMenuItem.Name = "احصائياتالمبيعاتToolStripMenuItem"
        resources.ApplyResources(Me.احصائياتالمبيعاتToolStripMenuItem, "احصائياتالمبيعاتToolStripMenuItem")
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تعريفالبنوكToolStripMenuItem, Me.تعريفالفروعToolStripMenuItem, Me.دفاترالشيكاتToolStripMenuItem, Me.إصدارشيكToolStripMenuItem, Me.استلامشيكToolStripMenuItem, Me.متابعةالشيكاتToolStripMenuItem, Me.تقاريرالشيكاتToolStripMenuItem})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        resources.ApplyResources(Me.ToolStripMenuItem6, "ToolStripMenuItem6")
        '
        'تعريفالبنوكToolStripMenuItem
        '
        Me.تعريفالبنوكToolStripMenuItem.Name = "تعريفالبنوكToolStripMenuItem"
        resources.ApplyResources(Me.تعريفالبنوكToolStripMenuItem, "تعريفالبنوكToolStripMenuItem")
        '
        'تعريفالفروعToolStripMenuItem
        '
        Me.تعريفالفروعToolStripMenuItem.Name = "تعريفالفروعToolStripMenuItem"
        resources.ApplyResources(Me.تعريفالفروعToolStripMenuItem, "تعريفالفروعToolStripMenuItem")
        '
        'دفاترالشيكاتToolStripMenuItem
        '
        Me.دفاترالشيكاتToolStripMenuItem.Name = "دفاترالشيكاتToolStripMenuItem"
        resources.ApplyResources(Me.دفاترالشيكاتToolStripMenuItem, "دفاترالشيكاتToolStripMenuItem")
        '
        'إصدارشيكToolStripMenuItem
        '
        Me.إصدارشيكToolStripMenuItem.Name = "إصدارشيكToolStripMenuItem"
        resources.ApplyResources(Me.إصدارشيكToolStripMenuItem, "إصدارشيكToolStripMenuItem")
        '
        'استلامشيكToolStripMenuItem
        '
        Me.استلامشيكToolStripMenuItem.Name = "استلامشيكToolStripMenuItem"
        resources.ApplyResources(Me.استلامشيكToolStripMenuItem, "استلامشيكToolStripMenuItem")
        '
        'متابعةالشيكاتToolStripMenuItem
        '
        Me.متابعةالشيكاتToolStripMenuItem.Name = "متابعةالشيكاتToolStripMenuItem"
        resources.ApplyResources(Me.متابعةالشيكاتToolStripMenuItem, "متابعةالشيكاتToolStripMenuItem")
        '
        'تقاريرالشيكاتToolStripMenuItem
        '
        Me.تقاريرالشيكاتToolStripMenuItem.Name = "تقاريرالشيكاتToolStripMenuItem"
        resources.ApplyResources(Me.تقاريرالشيكاتToolStripMenuItem, "تقاريرالشيكاتToolStripMenuItem")
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.الموادالراكدةToolStripMenuItem1, Me.الموادالمربحةToolStripMenuItem, Me.صلاحيةالموادToolStripMenuItem, Me.كشفدوامالموظفينToolStripMenuItem, Me.موادمرشحةللعروضToolStripMenuItem, Me.جردالموادToolStripMenuItem, Me.كشفحركةمادةToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        '
        'الموادالراكدةToolStripMenuItem1
        '
        Me.الموادالراكدةToolStripMenuItem1.Name = "الموادالراكدةToolStripMenuItem1"
        resources.ApplyResources(Me.الموادالراكدةToolStripMenuItem1, "الموادالراكدةToolStripMenuItem1")
        '
        'الموادالمربحةToolStripMenuItem
        '
        Me.الموادالمربحةToolStripMenuItem.Name = "الموادالمربحةToolStripMenuItem"
        resources.ApplyResources(Me.الموادالمربحةToolStripMenuItem, "الموادالمربحةToolStripMenuItem")
        '
        'صلاحيةالموادToolStripMenuItem
        '
        Me.صلاحيةالموادToolStripMenuItem.Name = "صلاحيةالموادToolStripMenuItem"
        resources.ApplyResources(Me.صلاحيةالموادToolStripMenuItem, "صلاحيةالموادToolStripMenuItem")
        '
        'كشفدوامالموظفينToolStripMenuItem
        '
        Me.كشفدوامالموظفينToolStripMenuItem.Name = "كشفدوامالموظفينToolStripMenuItem"
        resources.ApplyResources(Me.كشفدوامالموظفينToolStripMenuItem, "كشفدوامالموظفينToolStripMenuItem")
        '
        'موادمرشحةللعروضToolStripMenuItem
        '
        Me.موادمرشحةللعروضToolStripMenuItem.Name = "موادمرشحةللعروضToolStripMenuItem"
        resources.ApplyResources(Me.موادمرشحةللعروضToolStripMenuItem, "موادمرشحةللعروضToolStripMenuItem")
        '
        'جردالموادToolStripMenuItem
        '
        Me.جردالموادToolStripMenuItem.Name = "جردالموادToolStripMenuItem"
        resources.ApplyResources(Me.جردالموادToolStripMenuItem, "جردالموادToolStripMenuItem")
        '
        'كشفحركةمادةToolStripMenuItem
        '
        Me.كشفحركةمادةToolStripMenuItem.Name = "كشفحركةمادةToolStripMenuItem"
        resources.ApplyResources(Me.كشفحركةمادةToolStripMenuItem, "كشفحركةمادةToolStripMenuItem")
        '
        'الدعمالفنيToolStripMenuItem
        '
        Me.الدعمالفنيToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تسجيلالنسخةToolStripMenuItem, Me.الإتصالبالوكيلToolStripMenuItem, Me.الاتصالبالوكيلToolStripMenuItem})
        Me.الدعمالفنيToolStripMenuItem.Name = "الدعمالفنيToolStripMenuItem"
        resources.ApplyResources(Me.الدعمالفنيToolStripMenuItem, "الدعمالفنيToolStripMenuItem")
        '
        'تسجيلالنسخةToolStripMenuItem
        '
        Me.تسجيلالنسخةToolStripMenuItem.Name = "تسجيلالنسخةToolStripMenuItem"
        resources.ApplyResources(Me.تسجيلالنسخةToolStripMenuItem, "تسجيلالنسخةToolStripMenuItem")
        '
        'الإتصالبالوكيلToolStripMenuItem
        '
        Me.الإتصالبالوكيلToolStripMenuItem.Name = "الإتصالبالوكيلToolStripMenuItem"
        resources.ApplyResources(Me.الإتصالبالوكيلToolStripMenuItem, "الإتصالبالوكيلToolStripMenuItem")
        '
        'الاتصالبالوكيلToolStripMenuItem
        '
        Me.الاتصالبالوكيلToolStripMenuItem.Name = "الاتصالبالوكيلToolStripMenuItem"
        resources.ApplyResources(Me.الاتصالبالوكيلToolStripMenuItem, "الاتصالبالوكيلToolStripMenuItem")
        '
        'التدريبToolStripMenuItem
        '
        Me.التدريبToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.التعريفاتالعامةToolStripMenuItem1, Me.تعريفالأشخاصToolStripMenuItem1, Me.تعريفالمجموعاتToolStripMenuItem1, Me.الدعمالفنيToolStripMenuItem1, Me.الدعمالفنيToolStripMenuItem2, Me.الموادToolStripMenuItem, Me.العروضToolStripMenuItem1, Me.الذممToolStripMenuItem, Me.الشيكاتToolStripMenuItem, Me.المصاريفToolStripMenuItem, Me.الإعداداتToolStripMenuItem, Me.التقاريرToolStripMenuItem4, Me.الدعمالفنيToolStripMenuItem3, Me.زيارةموقعناToolStripMenuItem})
        Me.التدريبToolStripMenuItem.Name = "التدريبToolStripMenuItem"
        resources.ApplyResources(Me.التدريبToolStripMenuItem, "التدريبToolStripMenuItem")
        '
        'التعريفاتالعامةToolStripMenuItem1
        '
        Me.التعريفاتالعامةToolStripMenuItem1.Name = "التعريفاتالعامةToolStripMenuItem1"
        resources.ApplyResources(Me.التعريفاتالعامةToolStripMenuItem1, "التعريفاتالعامةToolStripMenuItem1")
        '
        'تعريفالأشخاصToolStripMenuItem1
        '
        Me.تعريفالأشخاصToolStripMenuItem1.Name = "تعريفالأشخاصToolStripMenuItem1"
        resources.ApplyResources(Me.تعريفالأشخاصToolStripMenuItem1, "تعريفالأشخاصToolStripMenuItem1")
        '
        'تعريفالمجموعاتToolStripMenuItem1
        '
        Me.تعريفالمجموعاتToolStripMenuItem1.Name = "تعريفالمجموعاتToolStripMenuItem1"
        resources.ApplyResources(Me.تعريفالمجموعاتToolStripMenuItem1, "تعريفالمجموعاتToolStripMenuItem1")
        '
        'الدعمالفنيToolStripMenuItem1
        '
        Me.الدعمالفنيToolStripMenuItem1.Name = "الدعمالفنيToolStripMenuItem1"
        resources.ApplyResources(Me.الدعمالفنيToolStripMenuItem1, "الدعمالفنيToolStripMenuItem1")
        '
        'الدعمالفنيToolStripMenuItem2
        '
        Me.الدعمالفنيToolStripMenuItem2.Name = "الدعمالفنيToolStripMenuItem2"
        resources.ApplyResources(Me.الدعمالفنيToolStripMenuItem2, "الدعمالفنيToolStripMenuItem2")
        '
        'الموادToolStripMenuItem
        '
        Me.الموادToolStripMenuItem.Name = "الموادToolStripMenuItem"
        resources.ApplyResources(Me.الموادToolStripMenuItem, "الموادToolStripMenuItem")
        '
        'العروضToolStripMenuItem1
        '
        Me.العروضToolStripMenuItem1.Name = "العروضToolStripMenuItem1"
        resources.ApplyResources(Me.العروضToolStripMenuItem1, "العروضToolStripMenuItem1")
        '
        'الذممToolStripMenuItem
        '
        Me.الذممToolStripMenuItem.Name = "الذممToolStripMenuItem"
        resources.ApplyResources(Me.الذممToolStripMenuItem, "الذممToolStripMenuItem")
        '
        'الشيكاتToolStripMenuItem
        '
        Me.الشيكاتToolStripMenuItem.Name = "الشيكاتToolStripMenuItem"
        resources.ApplyResources(Me.الشيكاتToolStripMenuItem, "الشيكاتToolStripMenuItem")
        '
        'المصاريفToolStripMenuItem
        '
        Me.المصاريفToolStripMenuItem.Name = "المصاريفToolStripMenuItem"
        resources.ApplyResources(Me.المصاريفToolStripMenuItem, "المصاريفToolStripMenuItem")
        '
        'الإعداداتToolStripMenuItem
        '
        Me.الإعداداتToolStripMenuItem.Name = "الإعداداتToolStripMenuItem"
        resources.ApplyResources(Me.الإعداداتToolStripMenuItem, "الإعداداتToolStripMenuItem")
        '
        'التقاريرToolStripMenuItem4
        '
        Me.التقاريرToolStripMenuItem4.Name = "التقاريرToolStripMenuItem4"
        resources.ApplyResources(Me.التقاريرToolStripMenuItem4, "التقاريرToolStripMenuItem4")
        '
        'الدعمالفنيToolStripMenuItem3
        '
        Me.الدعمالفنيToolStripMenuItem3.Name = "الدعمالفنيToolStripMenuItem3"
        resources.ApplyResources(Me.الدعمالفنيToolStripMenuItem3, "الدعمالفنيToolStripMenuItem3")
        '
        'زيارةموقعناToolStripMenuItem
        '
        Me.زيارةموقعناToolStripMenuItem.Name = "زيارةموقعناToolStripMenuItem"
        resources.ApplyResources(Me.زيارةموقعناToolStripMenuItem, "زيارةموقعناToolStripMenuItem")
        '
        'الايجاراتToolStripMenuItem
        '
        Me.الايجاراتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Rental})
        Me.الايجاراتToolStripMenuItem.Name = "الايجاراتToolStripMenuItem"
        resources.ApplyResources(Me.الايجاراتToolStripMenuItem, "الايجاراتToolStripMenuItem")
        '
        'ToolStripMenuItem_Rental
        '
        Me.ToolStripMenuItem_Rental.Name = "ToolStripMenuItem_Rental"
        resources.ApplyResources(Me.ToolStripMenuItem_Rental, "ToolStripMenuItem_Rental")
        '
        'SetupScreenToolStripMenuItem
        '
        Me.SetupScreenToolStripMenuItem.Name = "SetupScreenToolStripMenuItem"
        resources.ApplyResources(Me.SetupScreenToolStripMenuItem, "SetupScreenToolStripMenuItem")
        '
        'btn_PurchaseReportMaker
        '
        Me.btn_PurchaseReportMaker.BackColor = System.Drawing.Color.White
        Me.btn_PurchaseReportMaker.BackgroundImage = My.Resources.Resources.reports
        resources.ApplyResources(Me.btn_PurchaseReportMaker, "btn_PurchaseReportMaker")
        Me.btn_PurchaseReportMaker.ForeColor = System.Drawing.Color.Navy
        Me.btn_PurchaseReportMaker.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.btn_PurchaseReportMaker.Name = "btn_PurchaseReportMaker"
        Me.btn_PurchaseReportMaker.UseVisualStyleBackColor = False
        '
        'btnInvoice
        '
        resources.ApplyResources(Me.btnInvoice, "btnInvoice")
        Me.btnInvoice.BackColor = System.Drawing.Color.White
        Me.btnInvoice.BackgroundImage = My.Resources.Resources.POS_Image
        Me.btnInvoice.ForeColor = System.Drawing.Color.RoyalBlue
        Me.btnInvoice.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.btnInvoice.Name = "btnInvoice"
        Me.btnInvoice.UseVisualStyleBackColor = False
        '
        'btn_UserInformation
        '
        Me.btn_UserInformation.BackColor = System.Drawing.Color.White
        Me.btn_UserInformation.BackgroundImage = My.Resources.Resources.people
        resources.ApplyResources(Me.btn_UserInformation, "btn_UserInformation")
        Me.btn_UserInformation.ForeColor = System.Drawing.Color.Navy
        Me.btn_UserInformation.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.btn_UserInformation.Name = "btn_UserInformation"
        Me.btn_UserInformation.UseVisualStyleBackColor = False
        '
        'btn_SettingPrograme
        '
        Me.btn_SettingPrograme.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn_SettingPrograme, "btn_SettingPrograme")
        Me.btn_SettingPrograme.ForeColor = System.Drawing.Color.Navy
        Me.btn_SettingPrograme.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.btn_SettingPrograme.Name = "btn_SettingPrograme"
        Me.btn_SettingPrograme.UseVisualStyleBackColor = False
        '
        'btn_Products
        '
        Me.btn_Products.BackColor = System.Drawing.Color.White
        Me.btn_Products.BackgroundImage = My.Resources.Resources.products
        resources.ApplyResources(Me.btn_Products, "btn_Products")
        Me.btn_Products.ForeColor = System.Drawing.Color.Navy
        Me.btn_Products.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.btn_Products.Name = "btn_Products"
        Me.btn_Products.UseVisualStyleBackColor = False
        '
        'btn_SalesReport
        '
        Me.btn_SalesReport.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn_SalesReport, "btn_SalesReport")
        Me.btn_SalesReport.ForeColor = System.Drawing.Color.Navy
        Me.btn_SalesReport.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.btn_SalesReport.Name = "btn_SalesReport"
        Me.btn_SalesReport.UseVisualStyleBackColor = False
        '
        'btn_Pucchase
        '
        Me.btn_Pucchase.BackColor = System.Drawing.Color.White
        Me.btn_Pucchase.BackgroundImage = My.Resources.Resources.purchasing
        resources.ApplyResources(Me.btn_Pucchase, "btn_Pucchase")
        Me.btn_Pucchase.ForeColor = System.Drawing.Color.Navy
        Me.btn_Pucchase.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.btn_Pucchase.Name = "btn_Pucchase"
        Me.btn_Pucchase.UseVisualStyleBackColor = False
        '
        'btn_Tranning
        '
        Me.btn_Tranning.BackColor = System.Drawing.Color.White
        Me.btn_Tranning.BackgroundImage = My.Resources.Resources.teach
        resources.ApplyResources(Me.btn_Tranning, "btn_Tranning")
        Me.btn_Tranning.ForeColor = System.Drawing.Color.Navy
        Me.btn_Tranning.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.btn_Tranning.Name = "btn_Tranning"
        Me.btn_Tranning.UseVisualStyleBackColor = False
        '
        'TimerScreen1
        '
        Me.TimerScreen1.Interval = 7000
        '
        'lblInvoiceNumber
        '
        resources.ApplyResources(Me.lblInvoiceNumber, "lblInvoiceNumber")
        Me.lblInvoiceNumber.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        '
        'flag
        '
        resources.ApplyResources(Me.flag, "flag")
        Me.flag.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.flag.Name = "flag"
        '
        'Btn_Accounting
        '
        Me.Btn_Accounting.BackColor = System.Drawing.Color.White
        Me.Btn_Accounting.BackgroundImage = My.Resources.Resources.Acc___Copy
        resources.ApplyResources(Me.Btn_Accounting, "Btn_Accounting")
        Me.Btn_Accounting.ForeColor = System.Drawing.Color.Navy
        Me.Btn_Accounting.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.Btn_Accounting.Name = "Btn_Accounting"
        Me.Btn_Accounting.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Products)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_SalesReport)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_UserInformation)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_SettingPrograme)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Pucchase)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_PurchaseReportMaker)
        Me.FlowLayoutPanel1.Controls.Add(Me.Btn_Accounting)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_Tranning)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_KeyBoard)
        Me.FlowLayoutPanel1.Controls.Add(Me.btn_SalesAccounting)
        Me.FlowLayoutPanel1.Controls.Add(Me.Btn_Close)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'btn_KeyBoard
        '
        Me.btn_KeyBoard.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn_KeyBoard, "btn_KeyBoard")
        Me.btn_KeyBoard.ForeColor = System.Drawing.Color.Navy
        Me.btn_KeyBoard.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.btn_KeyBoard.Name = "btn_KeyBoard"
        Me.btn_KeyBoard.UseVisualStyleBackColor = False
        '
        'btn_SalesAccounting
        '
        Me.btn_SalesAccounting.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn_SalesAccounting, "btn_SalesAccounting")
        Me.btn_SalesAccounting.ForeColor = System.Drawing.Color.Navy
        Me.btn_SalesAccounting.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.btn_SalesAccounting.Name = "btn_SalesAccounting"
        Me.btn_SalesAccounting.UseVisualStyleBackColor = False
        '
        'Btn_Close
        '
        Me.Btn_Close.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Btn_Close, "Btn_Close")
        Me.Btn_Close.ForeColor = System.Drawing.Color.Navy
        Me.Btn_Close.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.UseVisualStyleBackColor = False
        '
        'gv_data
        '
        Me.gv_data.AllowUserToAddRows = False
        Me.gv_data.AllowUserToDeleteRows = False
        Me.gv_data.AllowUserToResizeColumns = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.gv_data.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.gv_data, "gv_data")
        Me.gv_data.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gv_data.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_data.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gv_data.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_S, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column1})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gv_data.DefaultCellStyle = DataGridViewCellStyle3
        Me.gv_data.GridColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gv_data.Name = "gv_data"
        Me.gv_data.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightGreen
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gv_data.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gv_data.RowHeadersVisible = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.SkyBlue
        Me.gv_data.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gv_data.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'Col_S
        '
        Me.Col_S.DataPropertyName = "S"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Col_S.DefaultCellStyle = DataGridViewCellStyle6
        Me.Col_S.FillWeight = 30.0!
        resources.ApplyResources(Me.Col_S, "Col_S")
        Me.Col_S.Name = "Col_S"
        Me.Col_S.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "Name"
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "StartDate"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "EndDate"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "StartTime"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Column5, "Column5")
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "EndTime"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Column1, "Column1")
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Btn_Alerts
        '
        resources.ApplyResources(Me.Btn_Alerts, "Btn_Alerts")
        Me.Btn_Alerts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Btn_Alerts.Name = "Btn_Alerts"
        Me.Btn_Alerts.TabStop = False
        '
        'DataSet11
        '
        Me.DataSet11.DataSetName = "DataSet1"
        Me.DataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.LoginLogo2
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'MainForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.gv_data)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.Btn_Alerts)
        Me.Controls.Add(Me.flag)
        Me.Controls.Add(Me.lblInvoiceNumber)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.btnInvoice)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.gv_data, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Btn_Alerts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
