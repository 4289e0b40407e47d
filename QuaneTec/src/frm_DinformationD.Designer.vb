<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_DinformationD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_DinformationD))
        Me.lbName = New System.Windows.Forms.Label()
        Me.lbPhone1 = New System.Windows.Forms.Label()
        Me.lbPhon2 = New System.Windows.Forms.Label()
        Me.lbAdress = New System.Windows.Forms.Label()
        Me.lbDate = New System.Windows.Forms.Label()
        Me.lbTime = New System.Windows.Forms.Label()
        Me.lbInssur = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbName
        '
        resources.ApplyResources(Me.lbName, "lbName")
        Me.lbName.Name = "lbName"
        '
        'lbPhone1
        '
        resources.ApplyResources(Me.lbPhone1, "lbPhone1")
        Me.lbPhone1.Name = "lbPhone1"
        '
        'lbPhon2
        '
        resources.ApplyResources(Me.lbPhon2, "lbPhon2")
        Me.lbPhon2.Name = "lbPhon2"
        '
        'lbAdress
        '
        resources.ApplyResources(Me.lbAdress, "lbAdress")
        Me.lbAdress.Name = "lbAdress"
        '
        'lbDate
        '
        resources.ApplyResources(Me.lbDate, "lbDate")
        Me.lbDate.Name = "lbDate"
        '
        'lbTime
        '
        resources.ApplyResources(Me.lbTime, "lbTime")
        Me.lbTime.Name = "lbTime"
        '
        'lbInssur
        '
        resources.ApplyResources(Me.lbInssur, "lbInssur")
        Me.lbInssur.Name = "lbInssur"
        '
        'frm_DinformationD
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbInssur)
        Me.Controls.Add(Me.lbTime)
        Me.Controls.Add(Me.lbDate)
        Me.Controls.Add(Me.lbAdress)
        Me.Controls.Add(Me.lbPhon2)
        Me.Controls.Add(Me.lbPhone1)
        Me.Controls.Add(Me.lbName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_DinformationD"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbName As Label
    Friend WithEvents lbPhone1 As Label
    Friend WithEvents lbPhon2 As Label
    Friend WithEvents lbAdress As Label
    Friend WithEvents lbDate As Label
    Friend WithEvents lbTime As Label
    Friend WithEvents lbInssur As Label
End Class
