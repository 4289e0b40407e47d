<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_PointSettings2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_PointSettings2))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblDot = New System.Windows.Forms.Label()
        Me.txtComputerName = New System.Windows.Forms.TextBox()
        Me.lbl_ComputerName = New System.Windows.Forms.Label()
        Me.btn_AddPoint = New System.Windows.Forms.Button()
        Me.lbl_PointnDesc = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtPointDescption = New System.Windows.Forms.TextBox()
        Me.txtBranchNo = New System.Windows.Forms.TextBox()
        Me.lbl_Branch = New System.Windows.Forms.Label()
        Me.lbl_PointInfo = New System.Windows.Forms.Label()
        Me.txtPontNo = New System.Windows.Forms.TextBox()
        Me.lbl_PointNo = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btn_Back7 = New System.Windows.Forms.Button()
        Me.btn_Next = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblDot)
        Me.GroupBox1.Controls.Add(Me.txtComputerName)
        Me.GroupBox1.Controls.Add(Me.lbl_ComputerName)
        Me.GroupBox1.Controls.Add(Me.btn_AddPoint)
        Me.GroupBox1.Controls.Add(Me.lbl_PointnDesc)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.txtPointDescption)
        Me.GroupBox1.Controls.Add(Me.txtBranchNo)
        Me.GroupBox1.Controls.Add(Me.lbl_Branch)
        Me.GroupBox1.Controls.Add(Me.lbl_PointInfo)
        Me.GroupBox1.Controls.Add(Me.txtPontNo)
        Me.GroupBox1.Controls.Add(Me.lbl_PointNo)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lblDot
        '
        resources.ApplyResources(Me.lblDot, "lblDot")
        Me.lblDot.Name = "lblDot"
        '
        'txtComputerName
        '
        resources.ApplyResources(Me.txtComputerName, "txtComputerName")
        Me.txtComputerName.Name = "txtComputerName"
        Me.txtComputerName.TabStop = False
        '
        'lbl_ComputerName
        '
        resources.ApplyResources(Me.lbl_ComputerName, "lbl_ComputerName")
        Me.lbl_ComputerName.Name = "lbl_ComputerName"
        '
        'btn_AddPoint
        '
        resources.ApplyResources(Me.btn_AddPoint, "btn_AddPoint")
        Me.btn_AddPoint.Name = "btn_AddPoint"
        Me.btn_AddPoint.UseVisualStyleBackColor = True
        '
        'lbl_PointnDesc
        '
        resources.ApplyResources(Me.lbl_PointnDesc, "lbl_PointnDesc")
        Me.lbl_PointnDesc.Name = "lbl_PointnDesc"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'txtPointDescption
        '
        resources.ApplyResources(Me.txtPointDescption, "txtPointDescption")
        Me.txtPointDescption.Name = "txtPointDescption"
        Me.txtPointDescption.TabStop = False
        '
        'txtBranchNo
        '
        resources.ApplyResources(Me.txtBranchNo, "txtBranchNo")
        Me.txtBranchNo.Name = "txtBranchNo"
        '
        'lbl_Branch
        '
        resources.ApplyResources(Me.lbl_Branch, "lbl_Branch")
        Me.lbl_Branch.Name = "lbl_Branch"
        '
        'lbl_PointInfo
        '
        resources.ApplyResources(Me.lbl_PointInfo, "lbl_PointInfo")
        Me.lbl_PointInfo.Name = "lbl_PointInfo"
        '
        'txtPontNo
        '
        resources.ApplyResources(Me.txtPontNo, "txtPontNo")
        Me.txtPontNo.Name = "txtPontNo"
        '
        'lbl_PointNo
        '
        resources.ApplyResources(Me.lbl_PointNo, "lbl_PointNo")
        Me.lbl_PointNo.Name = "lbl_PointNo"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btn_Back7)
        Me.GroupBox2.Controls.Add(Me.btn_Next)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'btn_Back7
        '
        resources.ApplyResources(Me.btn_Back7, "btn_Back7")
        Me.btn_Back7.Name = "btn_Back7"
        Me.btn_Back7.TabStop = False
        Me.btn_Back7.UseVisualStyleBackColor = True
        '
        'btn_Next
        '
        resources.ApplyResources(Me.btn_Next, "btn_Next")
        Me.btn_Next.Name = "btn_Next"
        Me.btn_Next.TabStop = False
        Me.btn_Next.UseVisualStyleBackColor = True
        '
        'Frm_PointSettings2
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Frm_PointSettings2"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblDot As Label
    Friend WithEvents txtComputerName As TextBox
    Friend WithEvents lbl_ComputerName As Label
    Friend WithEvents btn_AddPoint As Button
    Friend WithEvents lbl_PointnDesc As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents txtPointDescption As TextBox
    Friend WithEvents txtBranchNo As TextBox
    Friend WithEvents lbl_Branch As Label
    Friend WithEvents lbl_PointInfo As Label
    Friend WithEvents txtPontNo As TextBox
    Friend WithEvents lbl_PointNo As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents btn_Back7 As Button
    Friend WithEvents btn_Next As Button
End Class
