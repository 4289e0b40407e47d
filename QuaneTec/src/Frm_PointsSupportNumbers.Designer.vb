<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_PointsSupportNumbers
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
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_PointsSupportNumbers))
        Me.Dg_SupportNumber = New System.Windows.Forms.DataGridView()
        Me.PoinID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PoinAName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_AnuDesk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_TeamViewer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_OtherAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblCopmName = New System.Windows.Forms.Label()
        Me.lblOutLetId = New System.Windows.Forms.Label()
        Me.lblBranchID = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_Keyboard1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_PointId = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPointID = New System.Windows.Forms.TextBox()
        Me.txtArPointNm = New System.Windows.Forms.TextBox()
        Me.txtAnyDesk = New System.Windows.Forms.TextBox()
        Me.txtTeamViewer = New System.Windows.Forms.TextBox()
        Me.txtAnyDeskPasword = New System.Windows.Forms.TextBox()
        Me.lbl_CompanyName = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_BranchID = New System.Windows.Forms.Label()
        CType(Me.Dg_SupportNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Dg_SupportNumber
        '
        Me.Dg_SupportNumber.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dg_SupportNumber.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.Dg_SupportNumber.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dg_SupportNumber.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PoinID, Me.col_PoinAName, Me.Col_AnuDesk, Me.Col_TeamViewer, Me.Col_OtherAddress})
        Me.Dg_SupportNumber.Location = New System.Drawing.Point(13, 178)
        Me.Dg_SupportNumber.Name = "Dg_SupportNumber"
        Me.Dg_SupportNumber.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Dg_SupportNumber.Size = New System.Drawing.Size(857, 325)
        Me.Dg_SupportNumber.TabIndex = 0
        '
        'PoinID
        '
        Me.PoinID.DataPropertyName = "Point_ID"
        Me.PoinID.HeaderText = "PoinID"
        Me.PoinID.Name = "PoinID"
        '
        'col_PoinAName
        '
        Me.col_PoinAName.DataPropertyName = "Point_AName"
        Me.col_PoinAName.HeaderText = "PoinAName"
        Me.col_PoinAName.Name = "col_PoinAName"
        Me.col_PoinAName.Width = 150
        '
        'Col_AnuDesk
        '
        Me.Col_AnuDesk.DataPropertyName = "AnyDesk_Address"
        Me.Col_AnuDesk.HeaderText = "AnyDesk"
        Me.Col_AnuDesk.Name = "Col_AnuDesk"
        Me.Col_AnuDesk.Width = 120
        '
        'Col_TeamViewer
        '
        Me.Col_TeamViewer.DataPropertyName = "TeamViewer_Address"
        Me.Col_TeamViewer.HeaderText = "TeamViewer"
        Me.Col_TeamViewer.Name = "Col_TeamViewer"
        Me.Col_TeamViewer.Width = 120
        '
        'Col_OtherAddress
        '
        Me.Col_OtherAddress.DataPropertyName = "Other_Address"
        Me.Col_OtherAddress.HeaderText = "OtherAddress"
        Me.Col_OtherAddress.Name = "Col_OtherAddress"
        Me.Col_OtherAddress.Width = 120
        '
        'lblCopmName
        '
        Me.lblCopmName.AutoSize = True
        Me.lblCopmName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopmName.Location = New System.Drawing.Point(690, 68)
        Me.lblCopmName.Name = "lblCopmName"
        Me.lblCopmName.Size = New System.Drawing.Size(81, 16)
        Me.lblCopmName.TabIndex = 1
        Me.lblCopmName.Text = "CompName"
        '
        'lblOutLetId
        '
        Me.lblOutLetId.AutoSize = True
        Me.lblOutLetId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutLetId.Location = New System.Drawing.Point(503, 68)
        Me.lblOutLetId.Name = "lblOutLetId"
        Me.lblOutLetId.Size = New System.Drawing.Size(59, 16)
        Me.lblOutLetId.TabIndex = 2
        Me.lblOutLetId.Text = "OutLetID"
        '
        'lblBranchID
        '
        Me.lblBranchID.AutoSize = True
        Me.lblBranchID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBranchID.Location = New System.Drawing.Point(115, 68)
        Me.lblBranchID.Name = "lblBranchID"
        Me.lblBranchID.Size = New System.Drawing.Size(63, 16)
        Me.lblBranchID.TabIndex = 3
        Me.lblBranchID.Text = "BranchID"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btnDelete, Me.ToolStripSeparator11, Me.btn_StripSave, Me.ToolStripSeparator14, Me.btn_StripRefresh, Me.ToolStripSeparator16, Me.btn_Keyboard1, Me.ToolStripSeparator1, Me.btn_StripExit})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip2.Size = New System.Drawing.Size(882, 55)
        Me.ToolStrip2.TabIndex = 101010103
        Me.ToolStrip2.TabStop = True
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripNew.Image = CType(resources.GetObject("btn_StripNew.Image"), System.Drawing.Image)
        Me.btn_StripNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripNew.Tag = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        Me.btn_StripNew.Text = "جديد"
        Me.btn_StripNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 55)
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripUpdate.Enabled = False
        Me.btn_StripUpdate.Image = CType(resources.GetObject("btn_StripUpdate.Image"), System.Drawing.Image)
        Me.btn_StripUpdate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        Me.btn_StripUpdate.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripUpdate.Tag = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        Me.btn_StripUpdate.Text = "تعديل"
        Me.btn_StripUpdate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 55)
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Enabled = False
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(52, 52)
        Me.btnDelete.Tag = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        Me.btnDelete.Text = "حذف"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 55)
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSave.Enabled = False
        Me.btn_StripSave.Image = CType(resources.GetObject("btn_StripSave.Image"), System.Drawing.Image)
        Me.btn_StripSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripSave.Name = "btn_StripSave"
        Me.btn_StripSave.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripSave.Tag = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        Me.btn_StripSave.Text = "حفظ"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 55)
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripRefresh.Image = CType(resources.GetObject("btn_StripRefresh.Image"), System.Drawing.Image)
        Me.btn_StripRefresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        Me.btn_StripRefresh.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripRefresh.Tag = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        Me.btn_StripRefresh.Text = "تراجع"
        Me.btn_StripRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 55)
        '
        'btn_Keyboard1
        '
        Me.btn_Keyboard1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_Keyboard1.Image = CType(resources.GetObject("btn_Keyboard1.Image"), System.Drawing.Image)
        Me.btn_Keyboard1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_Keyboard1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_Keyboard1.Name = "btn_Keyboard1"
        Me.btn_Keyboard1.Size = New System.Drawing.Size(56, 52)
        Me.btn_Keyboard1.Text = "لوحة المفاتيح"
        Me.btn_Keyboard1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Keyboard1.ToolTipText = "لوحة المفاتيح"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 55)
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripExit.Image = CType(resources.GetObject("btn_StripExit.Image"), System.Drawing.Image)
        Me.btn_StripExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btn_StripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_StripExit.Name = "btn_StripExit"
        Me.btn_StripExit.Size = New System.Drawing.Size(52, 52)
        Me.btn_StripExit.Tag = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        Me.btn_StripExit.Text = "خروج"
        Me.btn_StripExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lbl_PointId
        '
        Me.lbl_PointId.AutoSize = True
        Me.lbl_PointId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PointId.Location = New System.Drawing.Point(790, 107)
        Me.lbl_PointId.Name = "lbl_PointId"
        Me.lbl_PointId.Size = New System.Drawing.Size(76, 16)
        Me.lbl_PointId.TabIndex = 101010104
        Me.lbl_PointId.Text = "  : رقم النقطة   "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(503, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 16)
        Me.Label1.TabIndex = 101010105
        Me.Label1.Text = "  : وصف النقطه عربي "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(748, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 16)
        Me.Label2.TabIndex = 101010106
        Me.Label2.Text = "  :  AnyDesk   عنوان"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(486, 138)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 16)
        Me.Label3.TabIndex = 101010107
        Me.Label3.Text = "  : TeamViewer  عنوان"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(156, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 16)
        Me.Label4.TabIndex = 101010108
        Me.Label4.Text = "  : باسورد الدعم الفني"
        '
        'txtPointID
        '
        Me.txtPointID.Location = New System.Drawing.Point(642, 103)
        Me.txtPointID.Name = "txtPointID"
        Me.txtPointID.Size = New System.Drawing.Size(100, 20)
        Me.txtPointID.TabIndex = 101010109
        '
        'txtArPointNm
        '
        Me.txtArPointNm.Location = New System.Drawing.Point(380, 103)
        Me.txtArPointNm.Name = "txtArPointNm"
        Me.txtArPointNm.Size = New System.Drawing.Size(100, 20)
        Me.txtArPointNm.TabIndex = 101010110
        '
        'txtAnyDesk
        '
        Me.txtAnyDesk.Location = New System.Drawing.Point(642, 137)
        Me.txtAnyDesk.Name = "txtAnyDesk"
        Me.txtAnyDesk.Size = New System.Drawing.Size(100, 20)
        Me.txtAnyDesk.TabIndex = 101010111
        '
        'txtTeamViewer
        '
        Me.txtTeamViewer.Location = New System.Drawing.Point(380, 137)
        Me.txtTeamViewer.Name = "txtTeamViewer"
        Me.txtTeamViewer.Size = New System.Drawing.Size(100, 20)
        Me.txtTeamViewer.TabIndex = 101010112
        '
        'txtAnyDeskPasword
        '
        Me.txtAnyDeskPasword.Location = New System.Drawing.Point(50, 137)
        Me.txtAnyDeskPasword.Name = "txtAnyDeskPasword"
        Me.txtAnyDeskPasword.Size = New System.Drawing.Size(100, 20)
        Me.txtAnyDeskPasword.TabIndex = 101010113
        '
        'lbl_CompanyName
        '
        Me.lbl_CompanyName.AutoSize = True
        Me.lbl_CompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CompanyName.Location = New System.Drawing.Point(788, 68)
        Me.lbl_CompanyName.Name = "lbl_CompanyName"
        Me.lbl_CompanyName.Size = New System.Drawing.Size(71, 16)
        Me.lbl_CompanyName.TabIndex = 101010114
        Me.lbl_CompanyName.Text = ": اسم الشركة "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(568, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 16)
        Me.Label5.TabIndex = 101010115
        Me.Label5.Text = ": رمز الشركة"
        '
        'lbl_BranchID
        '
        Me.lbl_BranchID.AutoSize = True
        Me.lbl_BranchID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BranchID.Location = New System.Drawing.Point(196, 68)
        Me.lbl_BranchID.Name = "lbl_BranchID"
        Me.lbl_BranchID.Size = New System.Drawing.Size(60, 16)
        Me.lbl_BranchID.TabIndex = 101010116
        Me.lbl_BranchID.Text = ": رمز الفرع"
        '
        'Frm_PointsSupportNumbers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 515)
        Me.Controls.Add(Me.lbl_BranchID)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbl_CompanyName)
        Me.Controls.Add(Me.txtAnyDeskPasword)
        Me.Controls.Add(Me.txtTeamViewer)
        Me.Controls.Add(Me.txtAnyDesk)
        Me.Controls.Add(Me.txtArPointNm)
        Me.Controls.Add(Me.txtPointID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_PointId)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.lblBranchID)
        Me.Controls.Add(Me.lblOutLetId)
        Me.Controls.Add(Me.lblCopmName)
        Me.Controls.Add(Me.Dg_SupportNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Frm_PointsSupportNumbers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_PointsSupportNumbers"
        CType(Me.Dg_SupportNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Dg_SupportNumber As DataGridView
    Friend WithEvents lblCopmName As Label
    Friend WithEvents lblOutLetId As Label
    Friend WithEvents lblBranchID As Label
    Friend WithEvents PoinID As DataGridViewTextBoxColumn
    Friend WithEvents col_PoinAName As DataGridViewTextBoxColumn
    Friend WithEvents Col_AnuDesk As DataGridViewTextBoxColumn
    Friend WithEvents Col_TeamViewer As DataGridViewTextBoxColumn
    Friend WithEvents Col_OtherAddress As DataGridViewTextBoxColumn
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents btnDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents btn_Keyboard1 As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents lbl_PointId As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtPointID As TextBox
    Friend WithEvents txtArPointNm As TextBox
    Friend WithEvents txtAnyDesk As TextBox
    Friend WithEvents txtTeamViewer As TextBox
    Friend WithEvents txtAnyDeskPasword As TextBox
    Friend WithEvents lbl_CompanyName As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lbl_BranchID As Label
End Class
