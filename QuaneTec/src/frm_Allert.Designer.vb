<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Allert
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Allert))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TreeAllert = New System.Windows.Forms.TreeView()
        Me.CB_InActive = New System.Windows.Forms.CheckBox()
        Me.dtp_FromTime = New System.Windows.Forms.DateTimePicker()
        Me.dtp_ToTime = New System.Windows.Forms.DateTimePicker()
        Me.dtp_ToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtp_FromDate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_AllertStartDate = New System.Windows.Forms.Label()
        Me.lbl_AllertEndDate = New System.Windows.Forms.Label()
        Me.lbl_AllertStartTime = New System.Windows.Forms.Label()
        Me.lbl_AllertEndTime = New System.Windows.Forms.Label()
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
        Me.btn_Keyboard1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.txt_EDesc = New System.Windows.Forms.TextBox()
        Me.txt_ADesc = New System.Windows.Forms.TextBox()
        Me.lbl_AllertID = New System.Windows.Forms.Label()
        Me.txt_ID = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TreeAllert)
        Me.GroupBox1.Controls.Add(Me.CB_InActive)
        Me.GroupBox1.Controls.Add(Me.dtp_FromTime)
        Me.GroupBox1.Controls.Add(Me.dtp_ToTime)
        Me.GroupBox1.Controls.Add(Me.dtp_ToDate)
        Me.GroupBox1.Controls.Add(Me.dtp_FromDate)
        Me.GroupBox1.Controls.Add(Me.lbl_AllertStartDate)
        Me.GroupBox1.Controls.Add(Me.lbl_AllertEndDate)
        Me.GroupBox1.Controls.Add(Me.lbl_AllertStartTime)
        Me.GroupBox1.Controls.Add(Me.lbl_AllertEndTime)
        Me.GroupBox1.Controls.Add(Me.lbl_DescEn)
        Me.GroupBox1.Controls.Add(Me.lbl_DescAr)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.txt_EDesc)
        Me.GroupBox1.Controls.Add(Me.txt_ADesc)
        Me.GroupBox1.Controls.Add(Me.lbl_AllertID)
        Me.GroupBox1.Controls.Add(Me.txt_ID)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TreeAllert
        '
        resources.ApplyResources(Me.TreeAllert, "TreeAllert")
        Me.TreeAllert.Name = "TreeAllert"
        Me.TreeAllert.TabStop = False
        '
        'CB_InActive
        '
        resources.ApplyResources(Me.CB_InActive, "CB_InActive")
        Me.CB_InActive.Name = "CB_InActive"
        Me.CB_InActive.UseVisualStyleBackColor = True
        '
        'dtp_FromTime
        '
        resources.ApplyResources(Me.dtp_FromTime, "dtp_FromTime")
        Me.dtp_FromTime.Checked = False
        Me.dtp_FromTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtp_FromTime.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtp_FromTime.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtp_FromTime.Name = "dtp_FromTime"
        Me.dtp_FromTime.ShowUpDown = True
        '
        'dtp_ToTime
        '
        resources.ApplyResources(Me.dtp_ToTime, "dtp_ToTime")
        Me.dtp_ToTime.Checked = False
        Me.dtp_ToTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtp_ToTime.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtp_ToTime.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtp_ToTime.Name = "dtp_ToTime"
        Me.dtp_ToTime.ShowUpDown = True
        '
        'dtp_ToDate
        '
        resources.ApplyResources(Me.dtp_ToDate, "dtp_ToDate")
        Me.dtp_ToDate.Checked = False
        Me.dtp_ToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_ToDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtp_ToDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtp_ToDate.Name = "dtp_ToDate"
        '
        'dtp_FromDate
        '
        resources.ApplyResources(Me.dtp_FromDate, "dtp_FromDate")
        Me.dtp_FromDate.Checked = False
        Me.dtp_FromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_FromDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtp_FromDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtp_FromDate.Name = "dtp_FromDate"
        '
        'lbl_AllertStartDate
        '
        resources.ApplyResources(Me.lbl_AllertStartDate, "lbl_AllertStartDate")
        Me.lbl_AllertStartDate.Name = "lbl_AllertStartDate"
        '
        'lbl_AllertEndDate
        '
        resources.ApplyResources(Me.lbl_AllertEndDate, "lbl_AllertEndDate")
        Me.lbl_AllertEndDate.Name = "lbl_AllertEndDate"
        '
        'lbl_AllertStartTime
        '
        resources.ApplyResources(Me.lbl_AllertStartTime, "lbl_AllertStartTime")
        Me.lbl_AllertStartTime.Name = "lbl_AllertStartTime"
        '
        'lbl_AllertEndTime
        '
        resources.ApplyResources(Me.lbl_AllertEndTime, "lbl_AllertEndTime")
        Me.lbl_AllertEndTime.Name = "lbl_AllertEndTime"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator8, Me.btn_Keyboard1, Me.ToolStripSeparator3, Me.btn_StripExit})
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
        'btn_Keyboard1
        '
        Me.btn_Keyboard1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_Keyboard1, "btn_Keyboard1")
        Me.btn_Keyboard1.Name = "btn_Keyboard1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        Me.btn_StripExit.Tag = "5"
        '
        'txt_EDesc
        '
        resources.ApplyResources(Me.txt_EDesc, "txt_EDesc")
        Me.txt_EDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_EDesc.Name = "txt_EDesc"
        '
        'txt_ADesc
        '
        resources.ApplyResources(Me.txt_ADesc, "txt_ADesc")
        Me.txt_ADesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ADesc.Name = "txt_ADesc"
        '
        'lbl_AllertID
        '
        resources.ApplyResources(Me.lbl_AllertID, "lbl_AllertID")
        Me.lbl_AllertID.Name = "lbl_AllertID"
        '
        'txt_ID
        '
        resources.ApplyResources(Me.txt_ID, "txt_ID")
        Me.txt_ID.BackColor = System.Drawing.Color.White
        Me.txt_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_ID.Name = "txt_ID"
        Me.txt_ID.ReadOnly = True
        '
        'frm_Allert
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_Allert"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TreeAllert As System.Windows.Forms.TreeView
    Friend WithEvents lbl_AllertID As System.Windows.Forms.Label
    Friend WithEvents txt_ID As System.Windows.Forms.TextBox
    Friend WithEvents lbl_AllertStartDate As Label
    Friend WithEvents lbl_AllertEndDate As Label
    Friend WithEvents lbl_AllertStartTime As Label
    Friend WithEvents lbl_AllertEndTime As Label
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
    Friend WithEvents txt_EDesc As TextBox
    Friend WithEvents txt_ADesc As TextBox
    Friend WithEvents dtp_FromTime As DateTimePicker
    Friend WithEvents dtp_ToTime As DateTimePicker
    Friend WithEvents dtp_ToDate As DateTimePicker
    Friend WithEvents dtp_FromDate As DateTimePicker
    Friend WithEvents CB_InActive As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btn_Keyboard1 As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
End Class
