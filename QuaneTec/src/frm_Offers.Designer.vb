<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Offers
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Offers))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TreeOffers = New System.Windows.Forms.TreeView()
        Me.CB_NonActive = New System.Windows.Forms.CheckBox()
        Me.dtpFromTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpToTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_FromDate = New System.Windows.Forms.Label()
        Me.lbl_ToDate = New System.Windows.Forms.Label()
        Me.lbl_FromTime = New System.Windows.Forms.Label()
        Me.lbl_ToTime = New System.Windows.Forms.Label()
        Me.lbl_DescEn = New System.Windows.Forms.Label()
        Me.lbl_DescAr = New System.Windows.Forms.Label()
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
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.txtOfferEDesc = New System.Windows.Forms.TextBox()
        Me.txtOfferADesc = New System.Windows.Forms.TextBox()
        Me.lbl_GroupNo = New System.Windows.Forms.Label()
        Me.txtOfferNo = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox1.Controls.Add(Me.TreeOffers)
        Me.GroupBox1.Controls.Add(Me.CB_NonActive)
        Me.GroupBox1.Controls.Add(Me.dtpFromTime)
        Me.GroupBox1.Controls.Add(Me.dtpToTime)
        Me.GroupBox1.Controls.Add(Me.dtpToDate)
        Me.GroupBox1.Controls.Add(Me.dtpFromDate)
        Me.GroupBox1.Controls.Add(Me.lbl_FromDate)
        Me.GroupBox1.Controls.Add(Me.lbl_ToDate)
        Me.GroupBox1.Controls.Add(Me.lbl_FromTime)
        Me.GroupBox1.Controls.Add(Me.lbl_ToTime)
        Me.GroupBox1.Controls.Add(Me.lbl_DescEn)
        Me.GroupBox1.Controls.Add(Me.lbl_DescAr)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.txtOfferEDesc)
        Me.GroupBox1.Controls.Add(Me.txtOfferADesc)
        Me.GroupBox1.Controls.Add(Me.lbl_GroupNo)
        Me.GroupBox1.Controls.Add(Me.txtOfferNo)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, My.Resources.ArResources.AllowShowAllProducts)
        '
        'TreeOffers
        '
        resources.ApplyResources(Me.TreeOffers, "TreeOffers")
        Me.TreeOffers.ImageKey = My.Resources.ArResources.AllowShowAllProducts
        Me.TreeOffers.Name = "TreeOffers"
        Me.TreeOffers.SelectedImageKey = My.Resources.ArResources.AllowShowAllProducts
        Me.TreeOffers.TabStop = False
        '
        'CB_NonActive
        '
        resources.ApplyResources(Me.CB_NonActive, "CB_NonActive")
        Me.CB_NonActive.Name = "CB_NonActive"
        Me.CB_NonActive.UseVisualStyleBackColor = True
        '
        'dtpFromTime
        '
        Me.dtpFromTime.Checked = False
        Me.dtpFromTime.CustomFormat = My.Resources.UkrainianResources.String1
        Me.dtpFromTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        resources.ApplyResources(Me.dtpFromTime, "dtpFromTime")
        Me.dtpFromTime.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpFromTime.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpFromTime.Name = "dtpFromTime"
        Me.dtpFromTime.ShowUpDown = True
        '
        'dtpToTime
        '
        Me.dtpToTime.Checked = False
        Me.dtpToTime.CustomFormat = My.Resources.UkrainianResources.String1
        Me.dtpToTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        resources.ApplyResources(Me.dtpToTime, "dtpToTime")
        Me.dtpToTime.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpToTime.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpToTime.Name = "dtpToTime"
        Me.dtpToTime.ShowUpDown = True
        '
        'dtpToDate
        '
        Me.dtpToDate.Checked = False
        Me.dtpToDate.CustomFormat = My.Resources.UkrainianResources.String1
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpToDate, "dtpToDate")
        Me.dtpToDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpToDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpToDate.Name = "dtpToDate"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.CustomFormat = My.Resources.UkrainianResources.String1
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dtpFromDate, "dtpFromDate")
        Me.dtpFromDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpFromDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpFromDate.Name = "dtpFromDate"
        '
        'lbl_FromDate
        '
        resources.ApplyResources(Me.lbl_FromDate, "lbl_FromDate")
        Me.lbl_FromDate.Name = "lbl_FromDate"
        '
        'lbl_ToDate
        '
        resources.ApplyResources(Me.lbl_ToDate, "lbl_ToDate")
        Me.lbl_ToDate.Name = "lbl_ToDate"
        '
        'lbl_FromTime
        '
        resources.ApplyResources(Me.lbl_FromTime, "lbl_FromTime")
        Me.lbl_FromTime.Name = "lbl_FromTime"
        '
        'lbl_ToTime
        '
        resources.ApplyResources(Me.lbl_ToTime, "lbl_ToTime")
        Me.lbl_ToTime.Name = "lbl_ToTime"
        '
        'lbl_DescEn
        '
        resources.ApplyResources(Me.lbl_DescEn, "lbl_DescEn")
        Me.lbl_DescEn.Name = "lbl_DescEn"
        '
        'lbl_DescAr
        '
        resources.ApplyResources(Me.lbl_DescAr, "lbl_DescAr")
        Me.lbl_DescAr.Name = "lbl_DescAr"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator8, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Tag = "1"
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
        Me.btn_StripUpdate.Tag = "2"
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
        Me.btn_StripDelete.Tag = "3"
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
        Me.btn_StripSave.Tag = "0"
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
        Me.btn_StripRefresh.Tag = "4"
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
        Me.btn_StripExit.Tag = "5"
        '
        'txtOfferEDesc
        '
        Me.txtOfferEDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtOfferEDesc, "txtOfferEDesc")
        Me.txtOfferEDesc.Name = "txtOfferEDesc"
        Me.ToolTip1.SetToolTip(Me.txtOfferEDesc, My.Resources.ArResources.AllowShowAllProducts)
        '
        'txtOfferADesc
        '
        Me.txtOfferADesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtOfferADesc, "txtOfferADesc")
        Me.txtOfferADesc.Name = "txtOfferADesc"
        Me.ToolTip1.SetToolTip(Me.txtOfferADesc, My.Resources.ArResources.AllowShowAllProducts)
        '
        'lbl_GroupNo
        '
        resources.ApplyResources(Me.lbl_GroupNo, "lbl_GroupNo")
        Me.lbl_GroupNo.Name = "lbl_GroupNo"
        '
        'txtOfferNo
        '
        Me.txtOfferNo.BackColor = System.Drawing.Color.White
        Me.txtOfferNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtOfferNo, "txtOfferNo")
        Me.txtOfferNo.Name = "txtOfferNo"
        '
        'frm_Offers
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_Offers"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TreeOffers As System.Windows.Forms.TreeView
    Friend WithEvents lbl_GroupNo As Label
    Friend WithEvents txtOfferNo As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lbl_FromDate As Label
    Friend WithEvents lbl_ToDate As Label
    Friend WithEvents lbl_FromTime As Label
    Friend WithEvents lbl_ToTime As Label
    Friend WithEvents lbl_DescEn As Label
    Friend WithEvents lbl_DescAr As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents txtOfferEDesc As TextBox
    Friend WithEvents txtOfferADesc As TextBox
    Friend WithEvents dtpFromTime As DateTimePicker
    Friend WithEvents dtpToTime As DateTimePicker
    Friend WithEvents dtpToDate As DateTimePicker
    Friend WithEvents dtpFromDate As DateTimePicker
    Friend WithEvents CB_NonActive As CheckBox
End Class
