<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BeginCash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BeginCash))
        Me.lbl_Value = New System.Windows.Forms.Label()
        Me.lbl_DateBegin = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_KeyBoard1 = New System.Windows.Forms.Button()
        Me.RB_DateTomorow = New System.Windows.Forms.RadioButton()
        Me.RB_DateNow = New System.Windows.Forms.RadioButton()
        Me.cmdPoints = New System.Windows.Forms.ComboBox()
        Me.lbl_Point = New System.Windows.Forms.Label()
        Me.lbl_Date2 = New System.Windows.Forms.Label()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.txtCashValue = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Value
        '
        resources.ApplyResources(Me.lbl_Value, "lbl_Value")
        Me.lbl_Value.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_Value.Name = "lbl_Value"
        '
        'lbl_DateBegin
        '
        resources.ApplyResources(Me.lbl_DateBegin, "lbl_DateBegin")
        Me.lbl_DateBegin.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_DateBegin.Name = "lbl_DateBegin"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.btn_KeyBoard1)
        Me.GroupBox1.Controls.Add(Me.RB_DateTomorow)
        Me.GroupBox1.Controls.Add(Me.RB_DateNow)
        Me.GroupBox1.Controls.Add(Me.cmdPoints)
        Me.GroupBox1.Controls.Add(Me.lbl_Point)
        Me.GroupBox1.Controls.Add(Me.lbl_Date2)
        Me.GroupBox1.Controls.Add(Me.btn_Save)
        Me.GroupBox1.Controls.Add(Me.txtCashValue)
        Me.GroupBox1.Controls.Add(Me.lbl_Value)
        Me.GroupBox1.Controls.Add(Me.lbl_DateBegin)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btn_KeyBoard1
        '
        resources.ApplyResources(Me.btn_KeyBoard1, "btn_KeyBoard1")
        Me.btn_KeyBoard1.BackColor = System.Drawing.Color.White
        Me.btn_KeyBoard1.Name = "btn_KeyBoard1"
        Me.btn_KeyBoard1.UseVisualStyleBackColor = False
        '
        'RB_DateTomorow
        '
        resources.ApplyResources(Me.RB_DateTomorow, "RB_DateTomorow")
        Me.RB_DateTomorow.ImageKey = My.Resources.ArResources.BankBranch
        Me.RB_DateTomorow.Name = "RB_DateTomorow"
        Me.RB_DateTomorow.UseVisualStyleBackColor = True
        '
        'RB_DateNow
        '
        resources.ApplyResources(Me.RB_DateNow, "RB_DateNow")
        Me.RB_DateNow.Checked = True
        Me.RB_DateNow.ImageKey = My.Resources.ArResources.BankBranch
        Me.RB_DateNow.Name = "RB_DateNow"
        Me.RB_DateNow.TabStop = True
        Me.RB_DateNow.UseVisualStyleBackColor = True
        '
        'cmdPoints
        '
        resources.ApplyResources(Me.cmdPoints, "cmdPoints")
        Me.cmdPoints.DisplayMember = "1"
        Me.cmdPoints.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmdPoints.FormattingEnabled = True
        Me.cmdPoints.Items.AddRange(New Object() {resources.GetString("cmdPoints.Items")})
        Me.cmdPoints.Name = "cmdPoints"
        Me.cmdPoints.ValueMember = "1"
        '
        'lbl_Point
        '
        resources.ApplyResources(Me.lbl_Point, "lbl_Point")
        Me.lbl_Point.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_Point.Name = "lbl_Point"
        '
        'lbl_Date2
        '
        resources.ApplyResources(Me.lbl_Date2, "lbl_Date2")
        Me.lbl_Date2.ImageKey = My.Resources.ArResources.BankBranch
        Me.lbl_Date2.Name = "lbl_Date2"
        '
        'btn_Save
        '
        resources.ApplyResources(Me.btn_Save, "btn_Save")
        Me.btn_Save.BackColor = System.Drawing.Color.White
        Me.btn_Save.ImageKey = My.Resources.ArResources.BankBranch
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'txtCashValue
        '
        resources.ApplyResources(Me.txtCashValue, "txtCashValue")
        Me.txtCashValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCashValue.Name = "txtCashValue"
        '
        'frm_BeginCash
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "frm_BeginCash"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_DateBegin As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCashValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Date2 As System.Windows.Forms.Label
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents cmdPoints As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Point As Label
    Friend WithEvents RB_DateTomorow As RadioButton
    Friend WithEvents RB_DateNow As RadioButton
    Friend WithEvents btn_KeyBoard1 As Button
End Class
