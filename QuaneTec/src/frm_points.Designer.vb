<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_points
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_points))
        Me.txtPointNo = New System.Windows.Forms.TextBox()
        Me.cmbBranchs = New System.Windows.Forms.ComboBox()
        Me.lbl_EnName = New System.Windows.Forms.Label()
        Me.lbl_ArName = New System.Windows.Forms.Label()
        Me.TreePoints = New System.Windows.Forms.TreeView()
        Me.txtPointNameEn = New System.Windows.Forms.TextBox()
        Me.txtPointNameAr = New System.Windows.Forms.TextBox()
        Me.lbl_PointID = New System.Windows.Forms.Label()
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
        Me.lbl_Branch = New System.Windows.Forms.Label()
        Me.lbl_ComputerName = New System.Windows.Forms.Label()
        Me.txtComputerName = New System.Windows.Forms.ComboBox()
        Me.txtInstanceName = New System.Windows.Forms.ComboBox()
        Me.lbl_InstanceName = New System.Windows.Forms.Label()
        Me.btnGetComputerName = New System.Windows.Forms.Button()
        Me.btnGetSql = New System.Windows.Forms.Button()
        Me.txtLoginPassword = New System.Windows.Forms.TextBox()
        Me.CmbDatabaes = New System.Windows.Forms.ComboBox()
        Me.lbl_DatabaseName = New System.Windows.Forms.Label()
        Me.lbl_Password = New System.Windows.Forms.Label()
        Me.lbl_AnyDesk = New System.Windows.Forms.Label()
        Me.txtAnyDesk = New System.Windows.Forms.TextBox()
        Me.lbl_ClientID = New System.Windows.Forms.Label()
        Me.txtClientId = New System.Windows.Forms.TextBox()
        Me.lbl_SecretKeyTax = New System.Windows.Forms.Label()
        Me.txtSecretKey = New System.Windows.Forms.TextBox()
        Me.txtOtherAddress = New System.Windows.Forms.TextBox()
        Me.lbl_PWDAnyDesk = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPointNo
        '
        Me.txtPointNo.BackColor = System.Drawing.Color.White
        Me.txtPointNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPointNo, "txtPointNo")
        Me.txtPointNo.Name = "txtPointNo"
        '
        'cmbBranchs
        '
        resources.ApplyResources(Me.cmbBranchs, "cmbBranchs")
        Me.cmbBranchs.FormattingEnabled = True
        Me.cmbBranchs.Name = "cmbBranchs"
        '
        'lbl_EnName
        '
        resources.ApplyResources(Me.lbl_EnName, "lbl_EnName")
        Me.lbl_EnName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_EnName.Name = "lbl_EnName"
        '
        'lbl_ArName
        '
        resources.ApplyResources(Me.lbl_ArName, "lbl_ArName")
        Me.lbl_ArName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_ArName.Name = "lbl_ArName"
        '
        'TreePoints
        '
        Me.TreePoints.ImageKey = My.Resources.ArResources.PartPrecision
        resources.ApplyResources(Me.TreePoints, "TreePoints")
        Me.TreePoints.Name = "TreePoints"
        Me.TreePoints.SelectedImageKey = My.Resources.ArResources.PartPrecision
        Me.TreePoints.TabStop = False
        '
        'txtPointNameEn
        '
        Me.txtPointNameEn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPointNameEn, "txtPointNameEn")
        Me.txtPointNameEn.Name = "txtPointNameEn"
        '
        'txtPointNameAr
        '
        Me.txtPointNameAr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPointNameAr, "txtPointNameAr")
        Me.txtPointNameAr.Name = "txtPointNameAr"
        '
        'lbl_PointID
        '
        resources.ApplyResources(Me.lbl_PointID, "lbl_PointID")
        Me.lbl_PointID.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_PointID.Name = "lbl_PointID"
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
        'lbl_Branch
        '
        resources.ApplyResources(Me.lbl_Branch, "lbl_Branch")
        Me.lbl_Branch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_Branch.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_Branch.Name = "lbl_Branch"
        '
        'lbl_ComputerName
        '
        resources.ApplyResources(Me.lbl_ComputerName, "lbl_ComputerName")
        Me.lbl_ComputerName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_ComputerName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_ComputerName.Name = "lbl_ComputerName"
        '
        'txtComputerName
        '
        Me.txtComputerName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtComputerName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        resources.ApplyResources(Me.txtComputerName, "txtComputerName")
        Me.txtComputerName.Name = "txtComputerName"
        '
        'txtInstanceName
        '
        Me.txtInstanceName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtInstanceName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        resources.ApplyResources(Me.txtInstanceName, "txtInstanceName")
        Me.txtInstanceName.Name = "txtInstanceName"
        '
        'lbl_InstanceName
        '
        resources.ApplyResources(Me.lbl_InstanceName, "lbl_InstanceName")
        Me.lbl_InstanceName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_InstanceName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_InstanceName.Name = "lbl_InstanceName"
        '
        'btnGetComputerName
        '
        resources.ApplyResources(Me.btnGetComputerName, "btnGetComputerName")
        Me.btnGetComputerName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.btnGetComputerName.Name = "btnGetComputerName"
        Me.btnGetComputerName.TabStop = False
        Me.btnGetComputerName.UseVisualStyleBackColor = True
        '
        'btnGetSql
        '
        resources.ApplyResources(Me.btnGetSql, "btnGetSql")
        Me.btnGetSql.ImageKey = My.Resources.ArResources.PartPrecision
        Me.btnGetSql.Name = "btnGetSql"
        Me.btnGetSql.TabStop = False
        Me.btnGetSql.UseVisualStyleBackColor = True
        '
        'txtLoginPassword
        '
        resources.ApplyResources(Me.txtLoginPassword, "txtLoginPassword")
        Me.txtLoginPassword.Name = "txtLoginPassword"
        '
        'CmbDatabaes
        '
        Me.CmbDatabaes.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbDatabaes.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        resources.ApplyResources(Me.CmbDatabaes, "CmbDatabaes")
        Me.CmbDatabaes.FormattingEnabled = True
        Me.CmbDatabaes.Name = "CmbDatabaes"
        '
        'lbl_DatabaseName
        '
        resources.ApplyResources(Me.lbl_DatabaseName, "lbl_DatabaseName")
        Me.lbl_DatabaseName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_DatabaseName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_DatabaseName.Name = "lbl_DatabaseName"
        '
        'lbl_Password
        '
        resources.ApplyResources(Me.lbl_Password, "lbl_Password")
        Me.lbl_Password.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_Password.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_Password.Name = "lbl_Password"
        '
        'lbl_AnyDesk
        '
        resources.ApplyResources(Me.lbl_AnyDesk, "lbl_AnyDesk")
        Me.lbl_AnyDesk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_AnyDesk.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_AnyDesk.Name = "lbl_AnyDesk"
        '
        'txtAnyDesk
        '
        resources.ApplyResources(Me.txtAnyDesk, "txtAnyDesk")
        Me.txtAnyDesk.Name = "txtAnyDesk"
        '
        'lbl_ClientID
        '
        resources.ApplyResources(Me.lbl_ClientID, "lbl_ClientID")
        Me.lbl_ClientID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_ClientID.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_ClientID.Name = "lbl_ClientID"
        '
        'txtClientId
        '
        resources.ApplyResources(Me.txtClientId, "txtClientId")
        Me.txtClientId.Name = "txtClientId"
        '
        'lbl_SecretKeyTax
        '
        resources.ApplyResources(Me.lbl_SecretKeyTax, "lbl_SecretKeyTax")
        Me.lbl_SecretKeyTax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_SecretKeyTax.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_SecretKeyTax.Name = "lbl_SecretKeyTax"
        '
        'txtSecretKey
        '
        resources.ApplyResources(Me.txtSecretKey, "txtSecretKey")
        Me.txtSecretKey.Name = "txtSecretKey"
        '
        'txtOtherAddress
        '
        resources.ApplyResources(Me.txtOtherAddress, "txtOtherAddress")
        Me.txtOtherAddress.Name = "txtOtherAddress"
        '
        'lbl_PWDAnyDesk
        '
        resources.ApplyResources(Me.lbl_PWDAnyDesk, "lbl_PWDAnyDesk")
        Me.lbl_PWDAnyDesk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_PWDAnyDesk.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_PWDAnyDesk.Name = "lbl_PWDAnyDesk"
        '
        'frm_points
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.lbl_SecretKeyTax)
        Me.Controls.Add(Me.txtSecretKey)
        Me.Controls.Add(Me.lbl_PWDAnyDesk)
        Me.Controls.Add(Me.txtOtherAddress)
        Me.Controls.Add(Me.lbl_ClientID)
        Me.Controls.Add(Me.txtClientId)
        Me.Controls.Add(Me.lbl_AnyDesk)
        Me.Controls.Add(Me.txtAnyDesk)
        Me.Controls.Add(Me.lbl_Password)
        Me.Controls.Add(Me.lbl_DatabaseName)
        Me.Controls.Add(Me.txtLoginPassword)
        Me.Controls.Add(Me.CmbDatabaes)
        Me.Controls.Add(Me.btnGetSql)
        Me.Controls.Add(Me.btnGetComputerName)
        Me.Controls.Add(Me.txtInstanceName)
        Me.Controls.Add(Me.lbl_InstanceName)
        Me.Controls.Add(Me.txtComputerName)
        Me.Controls.Add(Me.lbl_ComputerName)
        Me.Controls.Add(Me.lbl_Branch)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.cmbBranchs)
        Me.Controls.Add(Me.lbl_EnName)
        Me.Controls.Add(Me.lbl_ArName)
        Me.Controls.Add(Me.TreePoints)
        Me.Controls.Add(Me.txtPointNameEn)
        Me.Controls.Add(Me.txtPointNameAr)
        Me.Controls.Add(Me.lbl_PointID)
        Me.Controls.Add(Me.txtPointNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_points"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPointNo As TextBox
    Friend WithEvents cmbBranchs As ComboBox
    Friend WithEvents lbl_EnName As Label
    Friend WithEvents lbl_ArName As Label
    Friend WithEvents TreePoints As TreeView
    Friend WithEvents txtPointNameEn As TextBox
    Friend WithEvents txtPointNameAr As TextBox
    Friend WithEvents lbl_PointID As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents lbl_Branch As Label
    Friend WithEvents lbl_ComputerName As Label
    Friend WithEvents txtComputerName As ComboBox
    Friend WithEvents txtInstanceName As ComboBox
    Friend WithEvents lbl_InstanceName As Label
    Friend WithEvents btnGetComputerName As Button
    Friend WithEvents btnGetSql As Button
    Friend WithEvents txtLoginPassword As TextBox
    Friend WithEvents CmbDatabaes As ComboBox
    Friend WithEvents lbl_DatabaseName As Label
    Friend WithEvents lbl_Password As Label
    Friend WithEvents lbl_AnyDesk As Label
    Friend WithEvents txtAnyDesk As TextBox
    Friend WithEvents lbl_ClientID As Label
    Friend WithEvents txtClientId As TextBox
    Friend WithEvents lbl_SecretKeyTax As Label
    Friend WithEvents txtSecretKey As TextBox
    Friend WithEvents txtOtherAddress As TextBox
    Friend WithEvents lbl_PWDAnyDesk As Label
End Class
