<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ShortcutGroup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lbl_GroupNo = New System.Windows.Forms.Label()
        Me.txtComboId = New System.Windows.Forms.TextBox()
        Me.lbl_SubCat = New System.Windows.Forms.Label()
        Me.cmbSubCat = New System.Windows.Forms.ComboBox()
        Me.lbl_GroupNameAr = New System.Windows.Forms.Label()
        Me.txtNameA = New System.Windows.Forms.TextBox()
        Me.lbl_GroupNameEn = New System.Windows.Forms.Label()
        Me.txtNameE = New System.Windows.Forms.TextBox()
        Me.lbl_FromDate = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.lbl_ToDate = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.lbl_FromTime = New System.Windows.Forms.Label()
        Me.dtpFromTime = New System.Windows.Forms.DateTimePicker()
        Me.lbl_ToTime = New System.Windows.Forms.Label()
        Me.dtpToTime = New System.Windows.Forms.DateTimePicker()
        Me.CB_Active = New System.Windows.Forms.CheckBox()
        Me.CB_Isvisible = New System.Windows.Forms.CheckBox()
        Me.CB_FamilyCombo = New System.Windows.Forms.CheckBox()
        Me.gvShortcutGroup = New System.Windows.Forms.DataGridView()
        Me.btn_Add = New System.Windows.Forms.Button()
        Me.btn_Change = New System.Windows.Forms.Button()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_GroupNo
        '
        Me.lbl_GroupNo.Location = New System.Drawing.Point(8, 15)
        Me.lbl_GroupNo.Size = New System.Drawing.Size(120, 22)
        Me.lbl_GroupNo.Text = "GroupNo"
        Me.lbl_GroupNo.Name = "lbl_GroupNo"
        '
        'txtComboId
        '
        Me.txtComboId.Location = New System.Drawing.Point(132, 12)
        Me.txtComboId.Size = New System.Drawing.Size(150, 24)
        Me.txtComboId.TabIndex = 1
        Me.txtComboId.Name = "txtComboId"
        '
        'lbl_SubCat
        '
        Me.lbl_SubCat.Location = New System.Drawing.Point(300, 15)
        Me.lbl_SubCat.Size = New System.Drawing.Size(120, 22)
        Me.lbl_SubCat.Text = "SubCat"
        Me.lbl_SubCat.Name = "lbl_SubCat"
        '
        'cmbSubCat
        '
        Me.cmbSubCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubCat.Location = New System.Drawing.Point(424, 12)
        Me.cmbSubCat.Size = New System.Drawing.Size(184, 24)
        Me.cmbSubCat.TabIndex = 3
        Me.cmbSubCat.Name = "cmbSubCat"
        '
        'lbl_GroupNameAr
        '
        Me.lbl_GroupNameAr.Location = New System.Drawing.Point(8, 47)
        Me.lbl_GroupNameAr.Size = New System.Drawing.Size(120, 22)
        Me.lbl_GroupNameAr.Text = "GroupNameAr"
        Me.lbl_GroupNameAr.Name = "lbl_GroupNameAr"
        '
        'txtNameA
        '
        Me.txtNameA.Location = New System.Drawing.Point(132, 44)
        Me.txtNameA.Size = New System.Drawing.Size(150, 24)
        Me.txtNameA.TabIndex = 5
        Me.txtNameA.Name = "txtNameA"
        '
        'lbl_GroupNameEn
        '
        Me.lbl_GroupNameEn.Location = New System.Drawing.Point(300, 47)
        Me.lbl_GroupNameEn.Size = New System.Drawing.Size(120, 22)
        Me.lbl_GroupNameEn.Text = "GroupNameEn"
        Me.lbl_GroupNameEn.Name = "lbl_GroupNameEn"
        '
        'txtNameE
        '
        Me.txtNameE.Location = New System.Drawing.Point(424, 44)
        Me.txtNameE.Size = New System.Drawing.Size(184, 24)
        Me.txtNameE.TabIndex = 7
        Me.txtNameE.Name = "txtNameE"
        '
        'lbl_FromDate
        '
        Me.lbl_FromDate.Location = New System.Drawing.Point(8, 79)
        Me.lbl_FromDate.Size = New System.Drawing.Size(120, 22)
        Me.lbl_FromDate.Text = "FromDate"
        Me.lbl_FromDate.Name = "lbl_FromDate"
        '
        'dtpFrom
        '
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpFrom.Location = New System.Drawing.Point(132, 76)
        Me.dtpFrom.Size = New System.Drawing.Size(150, 24)
        Me.dtpFrom.TabIndex = 9
        Me.dtpFrom.Name = "dtpFrom"
        '
        'lbl_ToDate
        '
        Me.lbl_ToDate.Location = New System.Drawing.Point(300, 79)
        Me.lbl_ToDate.Size = New System.Drawing.Size(120, 22)
        Me.lbl_ToDate.Text = "ToDate"
        Me.lbl_ToDate.Name = "lbl_ToDate"
        '
        'dtpTo
        '
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpTo.Location = New System.Drawing.Point(424, 76)
        Me.dtpTo.Size = New System.Drawing.Size(184, 24)
        Me.dtpTo.TabIndex = 11
        Me.dtpTo.Name = "dtpTo"
        '
        'lbl_FromTime
        '
        Me.lbl_FromTime.Location = New System.Drawing.Point(8, 111)
        Me.lbl_FromTime.Size = New System.Drawing.Size(120, 22)
        Me.lbl_FromTime.Text = "FromTime"
        Me.lbl_FromTime.Name = "lbl_FromTime"
        '
        'dtpFromTime
        '
        Me.dtpFromTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpFromTime.ShowUpDown = True
        Me.dtpFromTime.Location = New System.Drawing.Point(132, 108)
        Me.dtpFromTime.Size = New System.Drawing.Size(150, 24)
        Me.dtpFromTime.TabIndex = 13
        Me.dtpFromTime.Name = "dtpFromTime"
        '
        'lbl_ToTime
        '
        Me.lbl_ToTime.Location = New System.Drawing.Point(300, 111)
        Me.lbl_ToTime.Size = New System.Drawing.Size(120, 22)
        Me.lbl_ToTime.Text = "ToTime"
        Me.lbl_ToTime.Name = "lbl_ToTime"
        '
        'dtpToTime
        '
        Me.dtpToTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpToTime.ShowUpDown = True
        Me.dtpToTime.Location = New System.Drawing.Point(424, 108)
        Me.dtpToTime.Size = New System.Drawing.Size(184, 24)
        Me.dtpToTime.TabIndex = 15
        Me.dtpToTime.Name = "dtpToTime"
        '
        'CB_Active
        '
        Me.CB_Active.Location = New System.Drawing.Point(8, 140)
        Me.CB_Active.Size = New System.Drawing.Size(140, 24)
        Me.CB_Active.Text = "Active"
        Me.CB_Active.UseVisualStyleBackColor = True
        Me.CB_Active.TabIndex = 16
        Me.CB_Active.Name = "CB_Active"
        '
        'CB_Isvisible
        '
        Me.CB_Isvisible.Location = New System.Drawing.Point(152, 140)
        Me.CB_Isvisible.Size = New System.Drawing.Size(140, 24)
        Me.CB_Isvisible.Text = "Isvisible"
        Me.CB_Isvisible.UseVisualStyleBackColor = True
        Me.CB_Isvisible.TabIndex = 17
        Me.CB_Isvisible.Name = "CB_Isvisible"
        '
        'CB_FamilyCombo
        '
        Me.CB_FamilyCombo.Location = New System.Drawing.Point(300, 140)
        Me.CB_FamilyCombo.Size = New System.Drawing.Size(200, 24)
        Me.CB_FamilyCombo.Text = "FamilyCombo"
        Me.CB_FamilyCombo.UseVisualStyleBackColor = True
        Me.CB_FamilyCombo.TabIndex = 18
        Me.CB_FamilyCombo.Name = "CB_FamilyCombo"
        '
        'gvShortcutGroup
        '
        Me.gvShortcutGroup.AllowUserToAddRows = False
        Me.gvShortcutGroup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvShortcutGroup.Location = New System.Drawing.Point(8, 172)
        Me.gvShortcutGroup.Size = New System.Drawing.Size(600, 250)
        Me.gvShortcutGroup.ReadOnly = True
        Me.gvShortcutGroup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvShortcutGroup.TabIndex = 19
        Me.gvShortcutGroup.Name = "gvShortcutGroup"
        '
        'btn_Add
        '
        Me.btn_Add.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Add.Location = New System.Drawing.Point(8, 430)
        Me.btn_Add.Size = New System.Drawing.Size(100, 35)
        Me.btn_Add.Text = "Add"
        Me.btn_Add.UseVisualStyleBackColor = True
        Me.btn_Add.TabIndex = 20
        Me.btn_Add.Name = "btn_Add"
        '
        'btn_Change
        '
        Me.btn_Change.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Change.Location = New System.Drawing.Point(113, 430)
        Me.btn_Change.Size = New System.Drawing.Size(100, 35)
        Me.btn_Change.Text = "Change"
        Me.btn_Change.UseVisualStyleBackColor = True
        Me.btn_Change.TabIndex = 21
        Me.btn_Change.Name = "btn_Change"
        '
        'btn_Delete
        '
        Me.btn_Delete.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Delete.Location = New System.Drawing.Point(403, 430)
        Me.btn_Delete.Size = New System.Drawing.Size(100, 35)
        Me.btn_Delete.Text = "Delete"
        Me.btn_Delete.UseVisualStyleBackColor = True
        Me.btn_Delete.TabIndex = 22
        Me.btn_Delete.Name = "btn_Delete"
        '
        'btn_Close
        '
        Me.btn_Close.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.btn_Close.Location = New System.Drawing.Point(508, 430)
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        Me.btn_Close.TabIndex = 23
        Me.btn_Close.Name = "btn_Close"
        '
        'frm_ShortcutGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(616, 474)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Shortcut Groups"
        Me.CancelButton = Me.btn_Close
        Me.Controls.Add(Me.lbl_GroupNo)
        Me.Controls.Add(Me.txtComboId)
        Me.Controls.Add(Me.lbl_SubCat)
        Me.Controls.Add(Me.cmbSubCat)
        Me.Controls.Add(Me.lbl_GroupNameAr)
        Me.Controls.Add(Me.txtNameA)
        Me.Controls.Add(Me.lbl_GroupNameEn)
        Me.Controls.Add(Me.txtNameE)
        Me.Controls.Add(Me.lbl_FromDate)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.lbl_ToDate)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.lbl_FromTime)
        Me.Controls.Add(Me.dtpFromTime)
        Me.Controls.Add(Me.lbl_ToTime)
        Me.Controls.Add(Me.dtpToTime)
        Me.Controls.Add(Me.CB_Active)
        Me.Controls.Add(Me.CB_Isvisible)
        Me.Controls.Add(Me.CB_FamilyCombo)
        Me.Controls.Add(Me.gvShortcutGroup)
        Me.Controls.Add(Me.btn_Add)
        Me.Controls.Add(Me.btn_Change)
        Me.Controls.Add(Me.btn_Delete)
        Me.Controls.Add(Me.btn_Close)
        Me.Name = "frm_ShortcutGroup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_GroupNo As System.Windows.Forms.Label
    Friend WithEvents txtComboId As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SubCat As System.Windows.Forms.Label
    Friend WithEvents cmbSubCat As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_GroupNameAr As System.Windows.Forms.Label
    Friend WithEvents txtNameA As System.Windows.Forms.TextBox
    Friend WithEvents lbl_GroupNameEn As System.Windows.Forms.Label
    Friend WithEvents txtNameE As System.Windows.Forms.TextBox
    Friend WithEvents lbl_FromDate As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_ToDate As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_FromTime As System.Windows.Forms.Label
    Friend WithEvents dtpFromTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_ToTime As System.Windows.Forms.Label
    Friend WithEvents dtpToTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents CB_Active As System.Windows.Forms.CheckBox
    Friend WithEvents CB_Isvisible As System.Windows.Forms.CheckBox
    Friend WithEvents CB_FamilyCombo As System.Windows.Forms.CheckBox
    Friend WithEvents gvShortcutGroup As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Add As System.Windows.Forms.Button
    Friend WithEvents btn_Change As System.Windows.Forms.Button
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
End Class
