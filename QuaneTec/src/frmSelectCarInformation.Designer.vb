<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectCarInformation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectCarInformation))
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnCamera = New System.Windows.Forms.Button()
        Me.btnSelectCarInformations = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnExit
        '
        resources.ApplyResources(Me.btnExit, "btnExit")
        Me.btnExit.BackColor = System.Drawing.Color.White
        Me.btnExit.Image = Global.QuaneTec.My.Resources.Resources._1381330965_Log_Out
        Me.btnExit.Name = "btnExit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnCamera
        '
        resources.ApplyResources(Me.btnCamera, "btnCamera")
        Me.btnCamera.BackColor = System.Drawing.Color.White
        Me.btnCamera.BackgroundImage = Global.QuaneTec.My.Resources.Resources.images__20_
        Me.btnCamera.Name = "btnCamera"
        Me.btnCamera.UseVisualStyleBackColor = False
        '
        'btnSelectCarInformations
        '
        resources.ApplyResources(Me.btnSelectCarInformations, "btnSelectCarInformations")
        Me.btnSelectCarInformations.BackColor = System.Drawing.Color.White
        Me.btnSelectCarInformations.BackgroundImage = Global.QuaneTec.My.Resources.Resources.تنزيل__1_
        Me.btnSelectCarInformations.Name = "btnSelectCarInformations"
        Me.btnSelectCarInformations.UseVisualStyleBackColor = False
        '
        'frmSelectCarInformation
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnCamera)
        Me.Controls.Add(Me.btnSelectCarInformations)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectCarInformation"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnSelectCarInformations As Button
    Friend WithEvents btnCamera As Button
    Friend WithEvents btnExit As Button
End Class
