<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Branch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Branch))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_BranchNo = New System.Windows.Forms.Label()
        Me.txtBranchNo = New System.Windows.Forms.TextBox()
        Me.lbl_BranchType = New System.Windows.Forms.Label()
        Me.cmbBranchType = New System.Windows.Forms.ComboBox()
        Me.lbl_ArBranchName = New System.Windows.Forms.Label()
        Me.txtBranchNameAr = New System.Windows.Forms.TextBox()
        Me.lbl_EnBranchName = New System.Windows.Forms.Label()
        Me.txtBranchNameEn = New System.Windows.Forms.TextBox()
        Me.lbl_PurchasesStore = New System.Windows.Forms.Label()
        Me.cmbPurchasesStore = New System.Windows.Forms.ComboBox()
        Me.lbl_Store = New System.Windows.Forms.Label()
        Me.cmbSalesStore = New System.Windows.Forms.ComboBox()
        Me.lbl_PointNo = New System.Windows.Forms.Label()
        Me.txtAdmainPoint = New System.Windows.Forms.TextBox()
        Me.lbl_Alternative = New System.Windows.Forms.Label()
        Me.txtAlterNativePoint = New System.Windows.Forms.TextBox()
        Me.lbl_CompanyNote = New System.Windows.Forms.Label()
        Me.txtCompNote = New System.Windows.Forms.TextBox()
        Me.lbl_BranchNote = New System.Windows.Forms.Label()
        Me.txtBranchNote = New System.Windows.Forms.TextBox()
        Me.lbl_IpAddress = New System.Windows.Forms.Label()
        Me.txtIPAdress = New System.Windows.Forms.TextBox()
        Me.lbl_DBName = New System.Windows.Forms.Label()
        Me.txtDBName = New System.Windows.Forms.TextBox()
        Me.lbl_DbPass = New System.Windows.Forms.Label()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.gvBranchs = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.gvBranchs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.lbl_BranchNo)
        Me.GroupBox1.Controls.Add(Me.txtBranchNo)
        Me.GroupBox1.Controls.Add(Me.lbl_BranchType)
        Me.GroupBox1.Controls.Add(Me.cmbBranchType)
        Me.GroupBox1.Controls.Add(Me.lbl_ArBranchName)
        Me.GroupBox1.Controls.Add(Me.txtBranchNameAr)
        Me.GroupBox1.Controls.Add(Me.lbl_EnBranchName)
        Me.GroupBox1.Controls.Add(Me.txtBranchNameEn)
        Me.GroupBox1.Controls.Add(Me.lbl_PurchasesStore)
        Me.GroupBox1.Controls.Add(Me.cmbPurchasesStore)
        Me.GroupBox1.Controls.Add(Me.lbl_Store)
        Me.GroupBox1.Controls.Add(Me.cmbSalesStore)
        Me.GroupBox1.Controls.Add(Me.lbl_PointNo)
        Me.GroupBox1.Controls.Add(Me.txtAdmainPoint)
        Me.GroupBox1.Controls.Add(Me.lbl_Alternative)
        Me.GroupBox1.Controls.Add(Me.txtAlterNativePoint)
        Me.GroupBox1.Controls.Add(Me.lbl_CompanyNote)
        Me.GroupBox1.Controls.Add(Me.txtCompNote)
        Me.GroupBox1.Controls.Add(Me.lbl_BranchNote)
        Me.GroupBox1.Controls.Add(Me.txtBranchNote)
        Me.GroupBox1.Controls.Add(Me.lbl_IpAddress)
        Me.GroupBox1.Controls.Add(Me.txtIPAdress)
        Me.GroupBox1.Controls.Add(Me.lbl_DBName)
        Me.GroupBox1.Controls.Add(Me.txtDBName)
        Me.GroupBox1.Controls.Add(Me.lbl_DbPass)
        Me.GroupBox1.Controls.Add(Me.txtPass)
        Me.GroupBox1.Controls.Add(Me.gvBranchs)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.btn_StripUpdate, Me.btn_StripDelete, Me.btn_StripSave, Me.btn_StripRefresh, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'lbl_BranchNo
        '
        resources.ApplyResources(Me.lbl_BranchNo, "lbl_BranchNo")
        Me.lbl_BranchNo.Name = "lbl_BranchNo"
        '
        'txtBranchNo
        '
        Me.txtBranchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBranchNo.ReadOnly = True
        resources.ApplyResources(Me.txtBranchNo, "txtBranchNo")
        Me.txtBranchNo.Name = "txtBranchNo"
        Me.txtBranchNo.TabIndex = 9
        '
        'lbl_BranchType
        '
        resources.ApplyResources(Me.lbl_BranchType, "lbl_BranchType")
        Me.lbl_BranchType.Name = "lbl_BranchType"
        '
        'cmbBranchType
        '
        Me.cmbBranchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBranchType.FormattingEnabled = True
        resources.ApplyResources(Me.cmbBranchType, "cmbBranchType")
        Me.cmbBranchType.Items.AddRange(New Object() {resources.GetString("cmbBranchType.Items"), resources.GetString("cmbBranchType.Items1")})
        Me.cmbBranchType.Name = "cmbBranchType"
        Me.cmbBranchType.TabIndex = 11
        '
        'lbl_ArBranchName
        '
        resources.ApplyResources(Me.lbl_ArBranchName, "lbl_ArBranchName")
        Me.lbl_ArBranchName.Name = "lbl_ArBranchName"
        '
        'txtBranchNameAr
        '
        Me.txtBranchNameAr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBranchNameAr, "txtBranchNameAr")
        Me.txtBranchNameAr.Name = "txtBranchNameAr"
        Me.txtBranchNameAr.TabIndex = 13
        '
        'lbl_EnBranchName
        '
        resources.ApplyResources(Me.lbl_EnBranchName, "lbl_EnBranchName")
        Me.lbl_EnBranchName.Name = "lbl_EnBranchName"
        '
        'txtBranchNameEn
        '
        Me.txtBranchNameEn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBranchNameEn, "txtBranchNameEn")
        Me.txtBranchNameEn.Name = "txtBranchNameEn"
        Me.txtBranchNameEn.TabIndex = 15
        '
        'lbl_PurchasesStore
        '
        resources.ApplyResources(Me.lbl_PurchasesStore, "lbl_PurchasesStore")
        Me.lbl_PurchasesStore.Name = "lbl_PurchasesStore"
        '
        'cmbPurchasesStore
        '
        Me.cmbPurchasesStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurchasesStore.FormattingEnabled = True
        resources.ApplyResources(Me.cmbPurchasesStore, "cmbPurchasesStore")
        Me.cmbPurchasesStore.Name = "cmbPurchasesStore"
        Me.cmbPurchasesStore.TabIndex = 17
        '
        'lbl_Store
        '
        resources.ApplyResources(Me.lbl_Store, "lbl_Store")
        Me.lbl_Store.Name = "lbl_Store"
        '
        'cmbSalesStore
        '
        Me.cmbSalesStore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSalesStore.FormattingEnabled = True
        resources.ApplyResources(Me.cmbSalesStore, "cmbSalesStore")
        Me.cmbSalesStore.Name = "cmbSalesStore"
        Me.cmbSalesStore.TabIndex = 19
        '
        'lbl_PointNo
        '
        resources.ApplyResources(Me.lbl_PointNo, "lbl_PointNo")
        Me.lbl_PointNo.Name = "lbl_PointNo"
        '
        'txtAdmainPoint
        '
        Me.txtAdmainPoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAdmainPoint, "txtAdmainPoint")
        Me.txtAdmainPoint.Name = "txtAdmainPoint"
        Me.txtAdmainPoint.TabIndex = 21
        '
        'lbl_Alternative
        '
        resources.ApplyResources(Me.lbl_Alternative, "lbl_Alternative")
        Me.lbl_Alternative.Name = "lbl_Alternative"
        '
        'txtAlterNativePoint
        '
        Me.txtAlterNativePoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAlterNativePoint, "txtAlterNativePoint")
        Me.txtAlterNativePoint.Name = "txtAlterNativePoint"
        Me.txtAlterNativePoint.TabIndex = 23
        '
        'lbl_CompanyNote
        '
        resources.ApplyResources(Me.lbl_CompanyNote, "lbl_CompanyNote")
        Me.lbl_CompanyNote.Name = "lbl_CompanyNote"
        '
        'txtCompNote
        '
        Me.txtCompNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompNote, "txtCompNote")
        Me.txtCompNote.Name = "txtCompNote"
        Me.txtCompNote.TabIndex = 25
        '
        'lbl_BranchNote
        '
        resources.ApplyResources(Me.lbl_BranchNote, "lbl_BranchNote")
        Me.lbl_BranchNote.Name = "lbl_BranchNote"
        '
        'txtBranchNote
        '
        Me.txtBranchNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBranchNote, "txtBranchNote")
        Me.txtBranchNote.Name = "txtBranchNote"
        Me.txtBranchNote.TabIndex = 27
        '
        'lbl_IpAddress
        '
        resources.ApplyResources(Me.lbl_IpAddress, "lbl_IpAddress")
        Me.lbl_IpAddress.Name = "lbl_IpAddress"
        '
        'txtIPAdress
        '
        Me.txtIPAdress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtIPAdress, "txtIPAdress")
        Me.txtIPAdress.Name = "txtIPAdress"
        Me.txtIPAdress.TabIndex = 29
        '
        'lbl_DBName
        '
        resources.ApplyResources(Me.lbl_DBName, "lbl_DBName")
        Me.lbl_DBName.Name = "lbl_DBName"
        '
        'txtDBName
        '
        Me.txtDBName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDBName, "txtDBName")
        Me.txtDBName.Name = "txtDBName"
        Me.txtDBName.TabIndex = 31
        '
        'lbl_DbPass
        '
        resources.ApplyResources(Me.lbl_DbPass, "lbl_DbPass")
        Me.lbl_DbPass.Name = "lbl_DbPass"
        '
        'txtPass
        '
        Me.txtPass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPass.UseSystemPasswordChar = True
        resources.ApplyResources(Me.txtPass, "txtPass")
        Me.txtPass.Name = "txtPass"
        Me.txtPass.TabIndex = 33
        '
        'gvBranchs
        '
        Me.gvBranchs.AllowUserToAddRows = False
        Me.gvBranchs.AllowUserToDeleteRows = False
        Me.gvBranchs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvBranchs.ReadOnly = True
        Me.gvBranchs.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        resources.ApplyResources(Me.gvBranchs, "gvBranchs")
        Me.gvBranchs.Name = "gvBranchs"
        Me.gvBranchs.TabIndex = 34
        '
        'frm_Branch
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_Branch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.gvBranchs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents lbl_BranchNo As Label
    Friend WithEvents txtBranchNo As TextBox
    Friend WithEvents lbl_BranchType As Label
    Friend WithEvents cmbBranchType As ComboBox
    Friend WithEvents lbl_ArBranchName As Label
    Friend WithEvents txtBranchNameAr As TextBox
    Friend WithEvents lbl_EnBranchName As Label
    Friend WithEvents txtBranchNameEn As TextBox
    Friend WithEvents lbl_PurchasesStore As Label
    Friend WithEvents cmbPurchasesStore As ComboBox
    Friend WithEvents lbl_Store As Label
    Friend WithEvents cmbSalesStore As ComboBox
    Friend WithEvents lbl_PointNo As Label
    Friend WithEvents txtAdmainPoint As TextBox
    Friend WithEvents lbl_Alternative As Label
    Friend WithEvents txtAlterNativePoint As TextBox
    Friend WithEvents lbl_CompanyNote As Label
    Friend WithEvents txtCompNote As TextBox
    Friend WithEvents lbl_BranchNote As Label
    Friend WithEvents txtBranchNote As TextBox
    Friend WithEvents lbl_IpAddress As Label
    Friend WithEvents txtIPAdress As TextBox
    Friend WithEvents lbl_DBName As Label
    Friend WithEvents txtDBName As TextBox
    Friend WithEvents lbl_DbPass As Label
    Friend WithEvents txtPass As TextBox
    Friend WithEvents gvBranchs As DataGridView
End Class
