<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CustomerName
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CustomerName))
        Me.lbl_CustName = New System.Windows.Forms.Label()
        Me.Btn_NewCust = New System.Windows.Forms.Button()
        Me.cmdCustumerName = New System.Windows.Forms.ComboBox()
        Me.Btn_Done = New System.Windows.Forms.Button()
        Me.Btn_Exist = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_CustName
        '
        resources.ApplyResources(Me.lbl_CustName, "lbl_CustName")
        Me.lbl_CustName.ForeColor = System.Drawing.Color.Black
        Me.lbl_CustName.ImageKey = My.Resources.ArResources.CreditSup
        Me.lbl_CustName.Name = "lbl_CustName"
        '
        'Btn_NewCust
        '
        resources.ApplyResources(Me.Btn_NewCust, "Btn_NewCust")
        Me.Btn_NewCust.ImageKey = My.Resources.ArResources.CreditSup
        Me.Btn_NewCust.Name = "Btn_NewCust"
        Me.Btn_NewCust.UseVisualStyleBackColor = True
        '
        'cmdCustumerName
        '
        resources.ApplyResources(Me.cmdCustumerName, "cmdCustumerName")
        Me.cmdCustumerName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmdCustumerName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmdCustumerName.Name = "cmdCustumerName"
        '
        'Btn_Done
        '
        resources.ApplyResources(Me.Btn_Done, "Btn_Done")
        Me.Btn_Done.ImageKey = My.Resources.ArResources.CreditSup
        Me.Btn_Done.Name = "Btn_Done"
        Me.Btn_Done.UseVisualStyleBackColor = True
        '
        'Btn_Exist
        '
        resources.ApplyResources(Me.Btn_Exist, "Btn_Exist")
        Me.Btn_Exist.ImageKey = My.Resources.ArResources.CreditSup
        Me.Btn_Exist.Name = "Btn_Exist"
        Me.Btn_Exist.UseVisualStyleBackColor = True
        '
        'frm_CustomerName
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.Controls.Add(Me.Btn_Exist)
        Me.Controls.Add(Me.Btn_Done)
        Me.Controls.Add(Me.Btn_NewCust)
        Me.Controls.Add(Me.cmdCustumerName)
        Me.Controls.Add(Me.lbl_CustName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_CustomerName"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Magenta
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_CustName As Label
    Friend WithEvents Btn_NewCust As Button
    Friend WithEvents cmdCustumerName As ComboBox
    Friend WithEvents Btn_Done As Button
    Friend WithEvents Btn_Exist As Button
End Class
