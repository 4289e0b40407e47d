<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SetUpTools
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SetUpTools))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Pic_logo = New System.Windows.Forms.PictureBox()
        Me.btn_Next = New System.Windows.Forms.Button()
        Me.btn_cancelSetting = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Pic_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Pic_logo)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Pic_logo
        '
        Me.Pic_logo.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.Pic_logo, "Pic_logo")
        Me.Pic_logo.Name = "Pic_logo"
        Me.Pic_logo.TabStop = False
        '
        'btn_Next
        '
        resources.ApplyResources(Me.btn_Next, "btn_Next")
        Me.btn_Next.Name = "btn_Next"
        Me.btn_Next.UseVisualStyleBackColor = True
        '
        'btn_cancelSetting
        '
        resources.ApplyResources(Me.btn_cancelSetting, "btn_cancelSetting")
        Me.btn_cancelSetting.Name = "btn_cancelSetting"
        Me.btn_cancelSetting.UseVisualStyleBackColor = True
        '
        'Frm_SetUpTools
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btn_Next)
        Me.Controls.Add(Me.btn_cancelSetting)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SetUpTools"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Pic_logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Pic_logo As PictureBox
    Friend WithEvents btn_Next As Button
    Friend WithEvents btn_cancelSetting As Button
End Class
