<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SelectUser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SelectUser))
        Me.lbl_UserName = New System.Windows.Forms.Label()
        Me.lbl_UserGroup = New System.Windows.Forms.Label()
        Me.cmdUsersGroup = New System.Windows.Forms.ComboBox()
        Me.cmdUserName = New System.Windows.Forms.ComboBox()
        Me.Btn_Done = New System.Windows.Forms.Button()
        Me.Btn_Back = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_UserName
        '
        resources.ApplyResources(Me.lbl_UserName, "lbl_UserName")
        Me.lbl_UserName.ImageKey = My.Resources.ArResources.String1
        Me.lbl_UserName.Name = "lbl_UserName"
        '
        'lbl_UserGroup
        '
        resources.ApplyResources(Me.lbl_UserGroup, "lbl_UserGroup")
        Me.lbl_UserGroup.ImageKey = My.Resources.ArResources.String1
        Me.lbl_UserGroup.Name = "lbl_UserGroup"
        '
        'cmdUsersGroup
        '
        resources.ApplyResources(Me.cmdUsersGroup, "cmdUsersGroup")
        Me.cmdUsersGroup.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmdUsersGroup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmdUsersGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmdUsersGroup.FormattingEnabled = True
        Me.cmdUsersGroup.Name = "cmdUsersGroup"
        '
        'cmdUserName
        '
        resources.ApplyResources(Me.cmdUserName, "cmdUserName")
        Me.cmdUserName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmdUserName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmdUserName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmdUserName.FormattingEnabled = True
        Me.cmdUserName.Name = "cmdUserName"
        '
        'Btn_Done
        '
        resources.ApplyResources(Me.Btn_Done, "Btn_Done")
        Me.Btn_Done.ImageKey = My.Resources.ArResources.String1
        Me.Btn_Done.Name = "Btn_Done"
        Me.Btn_Done.UseVisualStyleBackColor = True
        '
        'Btn_Back
        '
        resources.ApplyResources(Me.Btn_Back, "Btn_Back")
        Me.Btn_Back.ImageKey = My.Resources.ArResources.String1
        Me.Btn_Back.Name = "Btn_Back"
        Me.Btn_Back.UseVisualStyleBackColor = True
        '
        'frm_SelectUser
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Btn_Back)
        Me.Controls.Add(Me.Btn_Done)
        Me.Controls.Add(Me.cmdUserName)
        Me.Controls.Add(Me.cmdUsersGroup)
        Me.Controls.Add(Me.lbl_UserGroup)
        Me.Controls.Add(Me.lbl_UserName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_SelectUser"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_UserName As Label
    Friend WithEvents lbl_UserGroup As Label
    Friend WithEvents cmdUsersGroup As ComboBox
    Friend WithEvents cmdUserName As ComboBox
    Friend WithEvents Btn_Done As Button
    Friend WithEvents Btn_Back As Button
End Class
