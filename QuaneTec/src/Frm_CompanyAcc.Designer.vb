<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CompanyAcc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CompanyAcc))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_EnCompanyName = New System.Windows.Forms.Label()
        Me.txtCNameEn = New System.Windows.Forms.TextBox()
        Me.TreeCompany = New System.Windows.Forms.TreeView()
        Me.lbl_ArCompanyName = New System.Windows.Forms.Label()
        Me.txtCNameAr = New System.Windows.Forms.TextBox()
        Me.lbl_CompanyNo = New System.Windows.Forms.Label()
        Me.txtC_No = New System.Windows.Forms.TextBox()
        Me.lbl_CompanyPercent = New System.Windows.Forms.Label()
        Me.txtPerCompany = New System.Windows.Forms.TextBox()
        Me.lbl_CustomerPercent = New System.Windows.Forms.Label()
        Me.txtCompanyCust = New System.Windows.Forms.TextBox()
        Me.lbl_PharmacyPercent = New System.Windows.Forms.Label()
        Me.txtPerMyCompany = New System.Windows.Forms.TextBox()
        Me.lbl_Address = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lbl_TelephonNo = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator7, Me.btn_StripExit})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'btn_StripUpdate
        '
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btn_StripDelete
        '
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'ToolStripSeparator4
        '
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'btn_StripSave
        '
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'ToolStripSeparator6
        '
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'btn_StripRefresh
        '
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'ToolStripSeparator7
        '
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'btn_StripExit
        '
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'lbl_EnCompanyName
        '
        resources.ApplyResources(Me.lbl_EnCompanyName, "lbl_EnCompanyName")
        Me.lbl_EnCompanyName.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_EnCompanyName.Name = "lbl_EnCompanyName"
        '
        'txtCNameEn
        '
        resources.ApplyResources(Me.txtCNameEn, "txtCNameEn")
        Me.txtCNameEn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCNameEn.Name = "txtCNameEn"
        '
        'TreeCompany
        '
        resources.ApplyResources(Me.TreeCompany, "TreeCompany")
        Me.TreeCompany.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.TreeCompany.Name = "TreeCompany"
        Me.TreeCompany.SelectedImageKey = My.Resources.ArResources.StartWorkDate
        Me.TreeCompany.TabStop = False
        '
        'lbl_ArCompanyName
        '
        resources.ApplyResources(Me.lbl_ArCompanyName, "lbl_ArCompanyName")
        Me.lbl_ArCompanyName.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_ArCompanyName.Name = "lbl_ArCompanyName"
        '
        'txtCNameAr
        '
        resources.ApplyResources(Me.txtCNameAr, "txtCNameAr")
        Me.txtCNameAr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCNameAr.Name = "txtCNameAr"
        '
        'lbl_CompanyNo
        '
        resources.ApplyResources(Me.lbl_CompanyNo, "lbl_CompanyNo")
        Me.lbl_CompanyNo.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_CompanyNo.Name = "lbl_CompanyNo"
        '
        'txtC_No
        '
        resources.ApplyResources(Me.txtC_No, "txtC_No")
        Me.txtC_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtC_No.Name = "txtC_No"
        '
        'lbl_CompanyPercent
        '
        resources.ApplyResources(Me.lbl_CompanyPercent, "lbl_CompanyPercent")
        Me.lbl_CompanyPercent.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_CompanyPercent.Name = "lbl_CompanyPercent"
        '
        'txtPerCompany
        '
        resources.ApplyResources(Me.txtPerCompany, "txtPerCompany")
        Me.txtPerCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPerCompany.Name = "txtPerCompany"
        '
        'lbl_CustomerPercent
        '
        resources.ApplyResources(Me.lbl_CustomerPercent, "lbl_CustomerPercent")
        Me.lbl_CustomerPercent.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_CustomerPercent.Name = "lbl_CustomerPercent"
        '
        'txtCompanyCust
        '
        resources.ApplyResources(Me.txtCompanyCust, "txtCompanyCust")
        Me.txtCompanyCust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompanyCust.Name = "txtCompanyCust"
        '
        'lbl_PharmacyPercent
        '
        resources.ApplyResources(Me.lbl_PharmacyPercent, "lbl_PharmacyPercent")
        Me.lbl_PharmacyPercent.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_PharmacyPercent.Name = "lbl_PharmacyPercent"
        '
        'txtPerMyCompany
        '
        resources.ApplyResources(Me.txtPerMyCompany, "txtPerMyCompany")
        Me.txtPerMyCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPerMyCompany.Name = "txtPerMyCompany"
        '
        'lbl_Address
        '
        resources.ApplyResources(Me.lbl_Address, "lbl_Address")
        Me.lbl_Address.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_Address.Name = "lbl_Address"
        '
        'txtAddress
        '
        resources.ApplyResources(Me.txtAddress, "txtAddress")
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress.Name = "txtAddress"
        '
        'lbl_TelephonNo
        '
        resources.ApplyResources(Me.lbl_TelephonNo, "lbl_TelephonNo")
        Me.lbl_TelephonNo.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_TelephonNo.Name = "lbl_TelephonNo"
        '
        'txtPhone
        '
        resources.ApplyResources(Me.txtPhone, "txtPhone")
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhone.Name = "txtPhone"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.txtC_No)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.TreeCompany)
        Me.GroupBox1.Controls.Add(Me.lbl_Status)
        Me.GroupBox1.Controls.Add(Me.lbl_TelephonNo)
        Me.GroupBox1.Controls.Add(Me.lbl_CompanyNo)
        Me.GroupBox1.Controls.Add(Me.txtPhone)
        Me.GroupBox1.Controls.Add(Me.txtCNameAr)
        Me.GroupBox1.Controls.Add(Me.lbl_Address)
        Me.GroupBox1.Controls.Add(Me.lbl_ArCompanyName)
        Me.GroupBox1.Controls.Add(Me.txtAddress)
        Me.GroupBox1.Controls.Add(Me.txtCNameEn)
        Me.GroupBox1.Controls.Add(Me.lbl_PharmacyPercent)
        Me.GroupBox1.Controls.Add(Me.lbl_EnCompanyName)
        Me.GroupBox1.Controls.Add(Me.txtPerMyCompany)
        Me.GroupBox1.Controls.Add(Me.txtPerCompany)
        Me.GroupBox1.Controls.Add(Me.lbl_CustomerPercent)
        Me.GroupBox1.Controls.Add(Me.lbl_CompanyPercent)
        Me.GroupBox1.Controls.Add(Me.txtCompanyCust)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_Status
        '
        resources.ApplyResources(Me.lbl_Status, "lbl_Status")
        Me.lbl_Status.ImageKey = My.Resources.ArResources.StartWorkDate
        Me.lbl_Status.Name = "lbl_Status"
        '
        'Frm_CompanyAcc
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_CompanyAcc"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_EnCompanyName As Label
    Friend WithEvents txtCNameEn As TextBox
    Friend WithEvents TreeCompany As TreeView
    Friend WithEvents lbl_ArCompanyName As Label
    Friend WithEvents txtCNameAr As TextBox
    Friend WithEvents lbl_CompanyNo As Label
    Friend WithEvents txtC_No As TextBox
    Friend WithEvents lbl_CompanyPercent As Label
    Friend WithEvents txtPerCompany As TextBox
    Friend WithEvents lbl_CustomerPercent As Label
    Friend WithEvents txtCompanyCust As TextBox
    Friend WithEvents lbl_PharmacyPercent As Label
    Friend WithEvents txtPerMyCompany As TextBox
    Friend WithEvents lbl_Address As Label
    Friend WithEvents txtAddress As TextBox
    Friend WithEvents lbl_TelephonNo As Label
    Friend WithEvents txtPhone As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lbl_Status As Label
End Class
