<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CustomerTree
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CustomerTree))
        Me.txt_CustID = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Btn_Main = New System.Windows.Forms.Button()
        Me.groupItemPNL = New System.Windows.Forms.Panel()
        Me.lb_Tota = New System.Windows.Forms.Label()
        Me.Cmb_D_Customer = New System.Windows.Forms.ComboBox()
        Me.Btn_Setting = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txt_CustID
        '
        resources.ApplyResources(Me.txt_CustID, "txt_CustID")
        Me.txt_CustID.Name = "txt_CustID"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.Name = "ListBox1"
        '
        'Btn_Main
        '
        Me.Btn_Main.ImageKey = Global.QuaneTec.My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.Btn_Main, "Btn_Main")
        Me.Btn_Main.Name = "Btn_Main"
        Me.Btn_Main.UseVisualStyleBackColor = True
        '
        'groupItemPNL
        '
        Me.groupItemPNL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.groupItemPNL, "groupItemPNL")
        Me.groupItemPNL.Name = "groupItemPNL"
        '
        'lb_Tota
        '
        resources.ApplyResources(Me.lb_Tota, "lb_Tota")
        Me.lb_Tota.ImageKey = Global.QuaneTec.My.Resources.ArResources.CreditSup
        Me.lb_Tota.Name = "lb_Tota"
        '
        'Cmb_D_Customer
        '
        Me.Cmb_D_Customer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_D_Customer.FormattingEnabled = True
        resources.ApplyResources(Me.Cmb_D_Customer, "Cmb_D_Customer")
        Me.Cmb_D_Customer.Name = "Cmb_D_Customer"
        '
        'Btn_Setting
        '
        Me.Btn_Setting.ImageKey = Global.QuaneTec.My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.Btn_Setting, "Btn_Setting")
        Me.Btn_Setting.Name = "Btn_Setting"
        Me.Btn_Setting.UseVisualStyleBackColor = True
        '
        'frm_CustomerTree
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Btn_Setting)
        Me.Controls.Add(Me.Cmb_D_Customer)
        Me.Controls.Add(Me.lb_Tota)
        Me.Controls.Add(Me.groupItemPNL)
        Me.Controls.Add(Me.Btn_Main)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.txt_CustID)
        Me.Name = "frm_CustomerTree"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_CustID As TextBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Btn_Main As Button
    Friend WithEvents groupItemPNL As Panel
    Friend WithEvents lb_Tota As Label
    Friend WithEvents Cmb_D_Customer As ComboBox
    Friend WithEvents Btn_Setting As Button
End Class
