<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_InvoiceCustomerGroup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_InvoiceCustomerGroup))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TreeCustomerGroup = New System.Windows.Forms.TreeView()
        Me.CB_IsSyriaCust = New System.Windows.Forms.CheckBox()
        Me.lbl_SyriaCust = New System.Windows.Forms.Label()
        Me.txtCustGNameEng = New System.Windows.Forms.TextBox()
        Me.lbl_EnCatName = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_CustDiscountPer = New System.Windows.Forms.Label()
        Me.lbl_CustNo = New System.Windows.Forms.Label()
        Me.txtCustGNo = New System.Windows.Forms.TextBox()
        Me.txtGroupDiscount = New System.Windows.Forms.TextBox()
        Me.lbl_CustStatus = New System.Windows.Forms.Label()
        Me.cmbCustGstatus = New System.Windows.Forms.ComboBox()
        Me.txtCustGName = New System.Windows.Forms.TextBox()
        Me.lbl_ArCatName = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.TreeCustomerGroup)
        Me.GroupBox1.Controls.Add(Me.CB_IsSyriaCust)
        Me.GroupBox1.Controls.Add(Me.lbl_SyriaCust)
        Me.GroupBox1.Controls.Add(Me.txtCustGNameEng)
        Me.GroupBox1.Controls.Add(Me.lbl_EnCatName)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.ToolStrip2)
        Me.GroupBox1.Controls.Add(Me.lbl_CustDiscountPer)
        Me.GroupBox1.Controls.Add(Me.lbl_CustNo)
        Me.GroupBox1.Controls.Add(Me.txtCustGNo)
        Me.GroupBox1.Controls.Add(Me.txtGroupDiscount)
        Me.GroupBox1.Controls.Add(Me.lbl_CustStatus)
        Me.GroupBox1.Controls.Add(Me.cmbCustGstatus)
        Me.GroupBox1.Controls.Add(Me.txtCustGName)
        Me.GroupBox1.Controls.Add(Me.lbl_ArCatName)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TreeCustomerGroup
        '
        resources.ApplyResources(Me.TreeCustomerGroup, "TreeCustomerGroup")
        Me.TreeCustomerGroup.ImageKey = My.Resources.UkrainianResources.String1
        Me.TreeCustomerGroup.Name = "TreeCustomerGroup"
        Me.TreeCustomerGroup.SelectedImageKey = My.Resources.UkrainianResources.String1
        '
        'CB_IsSyriaCust
        '
        resources.ApplyResources(Me.CB_IsSyriaCust, "CB_IsSyriaCust")
        Me.CB_IsSyriaCust.ImageKey = My.Resources.UkrainianResources.String1
        Me.CB_IsSyriaCust.Name = "CB_IsSyriaCust"
        Me.CB_IsSyriaCust.UseVisualStyleBackColor = True
        '
        'lbl_SyriaCust
        '
        resources.ApplyResources(Me.lbl_SyriaCust, "lbl_SyriaCust")
        Me.lbl_SyriaCust.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_SyriaCust.Name = "lbl_SyriaCust"
        '
        'txtCustGNameEng
        '
        resources.ApplyResources(Me.txtCustGNameEng, "txtCustGNameEng")
        Me.txtCustGNameEng.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustGNameEng.Name = "txtCustGNameEng"
        '
        'lbl_EnCatName
        '
        resources.ApplyResources(Me.lbl_EnCatName, "lbl_EnCatName")
        Me.lbl_EnCatName.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_EnCatName.Name = "lbl_EnCatName"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ImageKey = My.Resources.UkrainianResources.String1
        Me.Label8.Name = "Label8"
        '
        'ToolStrip2
        '
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btn_StripDelete, Me.ToolStripSeparator11, Me.ToolStripSeparator12, Me.btn_StripSave, Me.ToolStripSeparator13, Me.ToolStripSeparator14, Me.btn_StripRefresh, Me.ToolStripSeparator15, Me.ToolStripSeparator16, Me.btn_StripExit})
        Me.ToolStrip2.Name = "ToolStrip2"
        '
        'btn_StripNew
        '
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'ToolStripSeparator9
        '
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'btn_StripUpdate
        '
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'ToolStripSeparator10
        '
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'btn_StripDelete
        '
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'ToolStripSeparator11
        '
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'ToolStripSeparator12
        '
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'btn_StripSave
        '
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'ToolStripSeparator13
        '
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        '
        'ToolStripSeparator14
        '
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'btn_StripRefresh
        '
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'ToolStripSeparator15
        '
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        '
        'ToolStripSeparator16
        '
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        '
        'btn_StripExit
        '
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'lbl_CustDiscountPer
        '
        resources.ApplyResources(Me.lbl_CustDiscountPer, "lbl_CustDiscountPer")
        Me.lbl_CustDiscountPer.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_CustDiscountPer.Name = "lbl_CustDiscountPer"
        '
        'lbl_CustNo
        '
        resources.ApplyResources(Me.lbl_CustNo, "lbl_CustNo")
        Me.lbl_CustNo.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_CustNo.Name = "lbl_CustNo"
        '
        'txtCustGNo
        '
        resources.ApplyResources(Me.txtCustGNo, "txtCustGNo")
        Me.txtCustGNo.BackColor = System.Drawing.Color.White
        Me.txtCustGNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustGNo.Name = "txtCustGNo"
        '
        'txtGroupDiscount
        '
        resources.ApplyResources(Me.txtGroupDiscount, "txtGroupDiscount")
        Me.txtGroupDiscount.BackColor = System.Drawing.Color.White
        Me.txtGroupDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroupDiscount.Name = "txtGroupDiscount"
        '
        'lbl_CustStatus
        '
        resources.ApplyResources(Me.lbl_CustStatus, "lbl_CustStatus")
        Me.lbl_CustStatus.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_CustStatus.Name = "lbl_CustStatus"
        '
        'cmbCustGstatus
        '
        resources.ApplyResources(Me.cmbCustGstatus, "cmbCustGstatus")
        Me.cmbCustGstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustGstatus.FormattingEnabled = True
        Me.cmbCustGstatus.Name = "cmbCustGstatus"
        '
        'txtCustGName
        '
        resources.ApplyResources(Me.txtCustGName, "txtCustGName")
        Me.txtCustGName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustGName.Name = "txtCustGName"
        '
        'lbl_ArCatName
        '
        resources.ApplyResources(Me.lbl_ArCatName, "lbl_ArCatName")
        Me.lbl_ArCatName.ImageKey = My.Resources.UkrainianResources.String1
        Me.lbl_ArCatName.Name = "lbl_ArCatName"
        '
        'frm_InvoiceCustomerGroup
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_InvoiceCustomerGroup"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_CustDiscountPer As System.Windows.Forms.Label
    Friend WithEvents txtCustGNo As System.Windows.Forms.TextBox
    Friend WithEvents txtGroupDiscount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustStatus As System.Windows.Forms.Label
    Friend WithEvents TreeCustomerGroup As System.Windows.Forms.TreeView
    Friend WithEvents cmbCustGstatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtCustGName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ArCatName As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_CustNo As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCustGNameEng As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EnCatName As System.Windows.Forms.Label
    Friend WithEvents CB_IsSyriaCust As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_SyriaCust As System.Windows.Forms.Label
End Class
