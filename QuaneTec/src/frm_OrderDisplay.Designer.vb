<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_OrderDisplay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_OrderDisplay))
        Me.Btn_ActivePrinters = New System.Windows.Forms.Button()
        Me.Btn_ActiveScreens = New System.Windows.Forms.Button()
        Me.Btn_ActivePrintersAndScreens = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Btn_ActivePrinters
        '
        resources.ApplyResources(Me.Btn_ActivePrinters, "Btn_ActivePrinters")
        Me.Btn_ActivePrinters.Name = "Btn_ActivePrinters"
        Me.Btn_ActivePrinters.UseVisualStyleBackColor = True
        '
        'Btn_ActiveScreens
        '
        resources.ApplyResources(Me.Btn_ActiveScreens, "Btn_ActiveScreens")
        Me.Btn_ActiveScreens.Name = "Btn_ActiveScreens"
        Me.Btn_ActiveScreens.UseVisualStyleBackColor = True
        '
        'Btn_ActivePrintersAndScreens
        '
        resources.ApplyResources(Me.Btn_ActivePrintersAndScreens, "Btn_ActivePrintersAndScreens")
        Me.Btn_ActivePrintersAndScreens.Name = "Btn_ActivePrintersAndScreens"
        Me.Btn_ActivePrintersAndScreens.UseVisualStyleBackColor = True
        '
        'frm_OrderDisplay
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.Btn_ActivePrintersAndScreens)
        Me.Controls.Add(Me.Btn_ActiveScreens)
        Me.Controls.Add(Me.Btn_ActivePrinters)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_OrderDisplay"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Btn_ActivePrinters As Button
    Friend WithEvents Btn_ActiveScreens As Button
    Friend WithEvents Btn_ActivePrintersAndScreens As Button
End Class
