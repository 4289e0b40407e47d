<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TypeBusns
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TypeBusns))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_SetUp = New System.Windows.Forms.Button()
        Me.btn_NextCreateDB = New System.Windows.Forms.Button()
        Me.btn_Back7 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RB_Other = New System.Windows.Forms.RadioButton()
        Me.RB_Resturant = New System.Windows.Forms.RadioButton()
        Me.RB_SuperMarket = New System.Windows.Forms.RadioButton()
        Me.lbl_SelctTypeBuss = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_SetUp)
        Me.GroupBox1.Controls.Add(Me.btn_NextCreateDB)
        Me.GroupBox1.Controls.Add(Me.btn_Back7)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.RB_Other)
        Me.GroupBox1.Controls.Add(Me.RB_Resturant)
        Me.GroupBox1.Controls.Add(Me.RB_SuperMarket)
        Me.GroupBox1.Controls.Add(Me.lbl_SelctTypeBuss)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btn_SetUp
        '
        resources.ApplyResources(Me.btn_SetUp, "btn_SetUp")
        Me.btn_SetUp.Name = "btn_SetUp"
        Me.btn_SetUp.UseVisualStyleBackColor = True
        '
        'btn_NextCreateDB
        '
        resources.ApplyResources(Me.btn_NextCreateDB, "btn_NextCreateDB")
        Me.btn_NextCreateDB.Name = "btn_NextCreateDB"
        Me.btn_NextCreateDB.UseVisualStyleBackColor = True
        '
        'btn_Back7
        '
        resources.ApplyResources(Me.btn_Back7, "btn_Back7")
        Me.btn_Back7.Name = "btn_Back7"
        Me.btn_Back7.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'RB_Other
        '
        resources.ApplyResources(Me.RB_Other, "RB_Other")
        Me.RB_Other.Name = "RB_Other"
        Me.RB_Other.TabStop = True
        Me.RB_Other.UseVisualStyleBackColor = True
        '
        'RB_Resturant
        '
        resources.ApplyResources(Me.RB_Resturant, "RB_Resturant")
        Me.RB_Resturant.Name = "RB_Resturant"
        Me.RB_Resturant.TabStop = True
        Me.RB_Resturant.UseVisualStyleBackColor = True
        '
        'RB_SuperMarket
        '
        resources.ApplyResources(Me.RB_SuperMarket, "RB_SuperMarket")
        Me.RB_SuperMarket.Name = "RB_SuperMarket"
        Me.RB_SuperMarket.TabStop = True
        Me.RB_SuperMarket.UseVisualStyleBackColor = True
        '
        'lbl_SelctTypeBuss
        '
        resources.ApplyResources(Me.lbl_SelctTypeBuss, "lbl_SelctTypeBuss")
        Me.lbl_SelctTypeBuss.Name = "lbl_SelctTypeBuss"
        '
        'frm_TypeBusns
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_TypeBusns"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lbl_SelctTypeBuss As Label
    Friend WithEvents RB_Other As RadioButton
    Friend WithEvents RB_Resturant As RadioButton
    Friend WithEvents RB_SuperMarket As RadioButton
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents btn_NextCreateDB As Button
    Friend WithEvents btn_Back7 As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents btn_SetUp As Button
End Class
