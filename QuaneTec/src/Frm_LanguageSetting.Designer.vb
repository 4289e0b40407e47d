<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_LanguageSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_LanguageSetting))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmb_lang = New System.Windows.Forms.ComboBox()
        Me.lbl_selectlang = New System.Windows.Forms.Label()
        Me.lbl_welcomeSetting = New System.Windows.Forms.Label()
        Me.Pic_logo = New System.Windows.Forms.PictureBox()
        Me.btn_cancelSetting = New System.Windows.Forms.Button()
        Me.btn_Next = New System.Windows.Forms.Button()
        Me.btn_SetUp = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Pic_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmb_lang)
        Me.GroupBox1.Controls.Add(Me.lbl_selectlang)
        Me.GroupBox1.Controls.Add(Me.lbl_welcomeSetting)
        Me.GroupBox1.Controls.Add(Me.Pic_logo)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'cmb_lang
        '
        resources.ApplyResources(Me.cmb_lang, "cmb_lang")
        Me.cmb_lang.FormattingEnabled = True
        Me.cmb_lang.Items.AddRange(New Object() {resources.GetString("cmb_lang.Items"), resources.GetString("cmb_lang.Items1"), resources.GetString("cmb_lang.Items2"), resources.GetString("cmb_lang.Items3"), resources.GetString("cmb_lang.Items4"), resources.GetString("cmb_lang.Items5"), resources.GetString("cmb_lang.Items6")})
        Me.cmb_lang.Name = "cmb_lang"
        '
        'lbl_selectlang
        '
        resources.ApplyResources(Me.lbl_selectlang, "lbl_selectlang")
        Me.lbl_selectlang.Name = "lbl_selectlang"
        '
        'lbl_welcomeSetting
        '
        resources.ApplyResources(Me.lbl_welcomeSetting, "lbl_welcomeSetting")
        Me.lbl_welcomeSetting.Name = "lbl_welcomeSetting"
        '
        'Pic_logo
        '
        Me.Pic_logo.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Pic_logo, "Pic_logo")
        Me.Pic_logo.Name = "Pic_logo"
        Me.Pic_logo.TabStop = False
        '
        'btn_cancelSetting
        '
        resources.ApplyResources(Me.btn_cancelSetting, "btn_cancelSetting")
        Me.btn_cancelSetting.Name = "btn_cancelSetting"
        Me.btn_cancelSetting.UseVisualStyleBackColor = True
        '
        'btn_Next
        '
        resources.ApplyResources(Me.btn_Next, "btn_Next")
        Me.btn_Next.Name = "btn_Next"
        Me.btn_Next.UseVisualStyleBackColor = True
        '
        'btn_SetUp
        '
        resources.ApplyResources(Me.btn_SetUp, "btn_SetUp")
        Me.btn_SetUp.Name = "btn_SetUp"
        Me.btn_SetUp.UseVisualStyleBackColor = True
        '
        'Frm_LanguageSetting
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btn_SetUp)
        Me.Controls.Add(Me.btn_Next)
        Me.Controls.Add(Me.btn_cancelSetting)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_LanguageSetting"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Pic_logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cmb_lang As ComboBox
    Friend WithEvents lbl_selectlang As Label
    Friend WithEvents lbl_welcomeSetting As Label
    Friend WithEvents Pic_logo As PictureBox
    Friend WithEvents btn_cancelSetting As Button
    Friend WithEvents btn_Next As Button
    Friend WithEvents btn_SetUp As Button
End Class
