<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CustomerTree_Settinges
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CustomerTree_Settinges))
        Me.ComLevel = New System.Windows.Forms.ComboBox()
        Me.lbl_CalForLevel = New System.Windows.Forms.Label()
        Me.CB_AllLevel = New System.Windows.Forms.CheckBox()
        Me.GB_InGeneral = New System.Windows.Forms.GroupBox()
        Me.ChPercentage = New System.Windows.Forms.CheckBox()
        Me.ChJD = New System.Windows.Forms.CheckBox()
        Me.lbl_ValForLevel = New System.Windows.Forms.Label()
        Me.txtG_Levelval = New System.Windows.Forms.TextBox()
        Me.CB_DetLevel = New System.Windows.Forms.CheckBox()
        Me.GB_Detail = New System.Windows.Forms.GroupBox()
        Me.lbl_CalFLevel = New System.Windows.Forms.Label()
        Me.lbl_RemLevel = New System.Windows.Forms.Label()
        Me.txtDLevelval = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_l1 = New System.Windows.Forms.TextBox()
        Me.txt_l2 = New System.Windows.Forms.TextBox()
        Me.txt_l4 = New System.Windows.Forms.TextBox()
        Me.txt_l5 = New System.Windows.Forms.TextBox()
        Me.txt_l3 = New System.Windows.Forms.TextBox()
        Me.ChPercentage2 = New System.Windows.Forms.CheckBox()
        Me.ChJD2 = New System.Windows.Forms.CheckBox()
        Me.ComLevel2 = New System.Windows.Forms.ComboBox()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.txtUser_Tree = New System.Windows.Forms.TextBox()
        Me.GB_InGeneral.SuspendLayout()
        Me.GB_Detail.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComLevel
        '
        resources.ApplyResources(Me.ComLevel, "ComLevel")
        Me.ComLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComLevel.FormattingEnabled = True
        Me.ComLevel.Items.AddRange(New Object() {resources.GetString("ComLevel.Items"), resources.GetString("ComLevel.Items1"), resources.GetString("ComLevel.Items2"), resources.GetString("ComLevel.Items3"), resources.GetString("ComLevel.Items4"), resources.GetString("ComLevel.Items5")})
        Me.ComLevel.Name = "ComLevel"
        '
        'lbl_CalForLevel
        '
        resources.ApplyResources(Me.lbl_CalForLevel, "lbl_CalForLevel")
        Me.lbl_CalForLevel.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_CalForLevel.Name = "lbl_CalForLevel"
        '
        'CB_AllLevel
        '
        resources.ApplyResources(Me.CB_AllLevel, "CB_AllLevel")
        Me.CB_AllLevel.ImageKey = My.Resources.ArResources.CreditSup
        Me.CB_AllLevel.Name = "CB_AllLevel"
        Me.CB_AllLevel.UseVisualStyleBackColor = True
        '
        'GB_InGeneral
        '
        resources.ApplyResources(Me.GB_InGeneral, "GB_InGeneral")
        Me.GB_InGeneral.Controls.Add(Me.ChPercentage)
        Me.GB_InGeneral.Controls.Add(Me.ChJD)
        Me.GB_InGeneral.Controls.Add(Me.lbl_ValForLevel)
        Me.GB_InGeneral.Controls.Add(Me.txtG_Levelval)
        Me.GB_InGeneral.Controls.Add(Me.ComLevel)
        Me.GB_InGeneral.Controls.Add(Me.lbl_CalForLevel)
        Me.GB_InGeneral.Name = "GB_InGeneral"
        Me.GB_InGeneral.TabStop = False
        '
        'ChPercentage
        '
        resources.ApplyResources(Me.ChPercentage, "ChPercentage")
        Me.ChPercentage.ImageKey = My.Resources.ArResources.CreditSup
        Me.ChPercentage.Name = "ChPercentage"
        Me.ChPercentage.UseVisualStyleBackColor = True
        '
        'ChJD
        '
        resources.ApplyResources(Me.ChJD, "ChJD")
        Me.ChJD.ImageKey = My.Resources.ArResources.CreditSup
        Me.ChJD.Name = "ChJD"
        Me.ChJD.UseVisualStyleBackColor = True
        '
        'lbl_ValForLevel
        '
        resources.ApplyResources(Me.lbl_ValForLevel, "lbl_ValForLevel")
        Me.lbl_ValForLevel.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_ValForLevel.Name = "lbl_ValForLevel"
        '
        'txtG_Levelval
        '
        resources.ApplyResources(Me.txtG_Levelval, "txtG_Levelval")
        Me.txtG_Levelval.Name = "txtG_Levelval"
        '
        'CB_DetLevel
        '
        resources.ApplyResources(Me.CB_DetLevel, "CB_DetLevel")
        Me.CB_DetLevel.ImageKey = My.Resources.ArResources.CreditSup
        Me.CB_DetLevel.Name = "CB_DetLevel"
        Me.CB_DetLevel.UseVisualStyleBackColor = True
        '
        'GB_Detail
        '
        resources.ApplyResources(Me.GB_Detail, "GB_Detail")
        Me.GB_Detail.Controls.Add(Me.lbl_CalFLevel)
        Me.GB_Detail.Controls.Add(Me.lbl_RemLevel)
        Me.GB_Detail.Controls.Add(Me.txtDLevelval)
        Me.GB_Detail.Controls.Add(Me.Label8)
        Me.GB_Detail.Controls.Add(Me.Label7)
        Me.GB_Detail.Controls.Add(Me.Label6)
        Me.GB_Detail.Controls.Add(Me.Label5)
        Me.GB_Detail.Controls.Add(Me.Label4)
        Me.GB_Detail.Controls.Add(Me.txt_l1)
        Me.GB_Detail.Controls.Add(Me.txt_l2)
        Me.GB_Detail.Controls.Add(Me.txt_l4)
        Me.GB_Detail.Controls.Add(Me.txt_l5)
        Me.GB_Detail.Controls.Add(Me.txt_l3)
        Me.GB_Detail.Controls.Add(Me.ChPercentage2)
        Me.GB_Detail.Controls.Add(Me.ChJD2)
        Me.GB_Detail.Controls.Add(Me.ComLevel2)
        Me.GB_Detail.Name = "GB_Detail"
        Me.GB_Detail.TabStop = False
        '
        'lbl_CalFLevel
        '
        resources.ApplyResources(Me.lbl_CalFLevel, "lbl_CalFLevel")
        Me.lbl_CalFLevel.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_CalFLevel.Name = "lbl_CalFLevel"
        '
        'lbl_RemLevel
        '
        resources.ApplyResources(Me.lbl_RemLevel, "lbl_RemLevel")
        Me.lbl_RemLevel.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_RemLevel.Name = "lbl_RemLevel"
        '
        'txtDLevelval
        '
        resources.ApplyResources(Me.txtDLevelval, "txtDLevelval")
        Me.txtDLevelval.Name = "txtDLevelval"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ImageKey = My.Resources.ArResources.CreditSup
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ImageKey = My.Resources.ArResources.CreditSup
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ImageKey = My.Resources.ArResources.CreditSup
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ImageKey = My.Resources.ArResources.CreditSup
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ImageKey = My.Resources.ArResources.CreditSup
        Me.Label4.Name = "Label4"
        '
        'txt_l1
        '
        resources.ApplyResources(Me.txt_l1, "txt_l1")
        Me.txt_l1.Name = "txt_l1"
        '
        'txt_l2
        '
        resources.ApplyResources(Me.txt_l2, "txt_l2")
        Me.txt_l2.Name = "txt_l2"
        '
        'txt_l4
        '
        resources.ApplyResources(Me.txt_l4, "txt_l4")
        Me.txt_l4.Name = "txt_l4"
        '
        'txt_l5
        '
        resources.ApplyResources(Me.txt_l5, "txt_l5")
        Me.txt_l5.Name = "txt_l5"
        '
        'txt_l3
        '
        resources.ApplyResources(Me.txt_l3, "txt_l3")
        Me.txt_l3.Name = "txt_l3"
        '
        'ChPercentage2
        '
        resources.ApplyResources(Me.ChPercentage2, "ChPercentage2")
        Me.ChPercentage2.ImageKey = My.Resources.ArResources.CreditSup
        Me.ChPercentage2.Name = "ChPercentage2"
        Me.ChPercentage2.UseVisualStyleBackColor = True
        '
        'ChJD2
        '
        resources.ApplyResources(Me.ChJD2, "ChJD2")
        Me.ChJD2.ImageKey = My.Resources.ArResources.CreditSup
        Me.ChJD2.Name = "ChJD2"
        Me.ChJD2.UseVisualStyleBackColor = True
        '
        'ComLevel2
        '
        resources.ApplyResources(Me.ComLevel2, "ComLevel2")
        Me.ComLevel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComLevel2.FormattingEnabled = True
        Me.ComLevel2.Items.AddRange(New Object() {resources.GetString("ComLevel2.Items"), resources.GetString("ComLevel2.Items1"), resources.GetString("ComLevel2.Items2"), resources.GetString("ComLevel2.Items3"), resources.GetString("ComLevel2.Items4"), resources.GetString("ComLevel2.Items5")})
        Me.ComLevel2.Name = "ComLevel2"
        '
        'Btn_Save
        '
        resources.ApplyResources(Me.Btn_Save, "Btn_Save")
        Me.Btn_Save.ImageKey = My.Resources.ArResources.CreditSup
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'txtUser_Tree
        '
        resources.ApplyResources(Me.txtUser_Tree, "txtUser_Tree")
        Me.txtUser_Tree.Name = "txtUser_Tree"
        '
        'frmCustomerTree_Settinges
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtUser_Tree)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.GB_Detail)
        Me.Controls.Add(Me.CB_DetLevel)
        Me.Controls.Add(Me.GB_InGeneral)
        Me.Controls.Add(Me.CB_AllLevel)
        Me.Name = "frmCustomerTree_Settinges"
        Me.GB_InGeneral.ResumeLayout(False)
        Me.GB_InGeneral.PerformLayout()
        Me.GB_Detail.ResumeLayout(False)
        Me.GB_Detail.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComLevel As ComboBox
    Friend WithEvents lbl_CalForLevel As Label
    Friend WithEvents CB_AllLevel As CheckBox
    Friend WithEvents GB_InGeneral As GroupBox
    Friend WithEvents ChPercentage As CheckBox
    Friend WithEvents ChJD As CheckBox
    Friend WithEvents lbl_ValForLevel As Label
    Friend WithEvents txtG_Levelval As TextBox
    Friend WithEvents CB_DetLevel As CheckBox
    Friend WithEvents GB_Detail As GroupBox
    Friend WithEvents ChPercentage2 As CheckBox
    Friend WithEvents ChJD2 As CheckBox
    Friend WithEvents ComLevel2 As ComboBox
    Friend WithEvents lbl_RemLevel As Label
    Friend WithEvents txtDLevelval As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_l1 As TextBox
    Friend WithEvents txt_l2 As TextBox
    Friend WithEvents txt_l4 As TextBox
    Friend WithEvents txt_l5 As TextBox
    Friend WithEvents txt_l3 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Btn_Save As Button
    Friend WithEvents txtUser_Tree As TextBox
    Friend WithEvents lbl_CalFLevel As Label
End Class
