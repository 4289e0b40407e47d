<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_InvPrinting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_InvPrinting))
        Me.GB_ChoosPrint = New System.Windows.Forms.GroupBox()
        Me.btnInv = New System.Windows.Forms.Button()
        Me.btnPrintA4 = New System.Windows.Forms.Button()
        Me.GB_ChoosPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB_ChoosPrint
        '
        Me.GB_ChoosPrint.Controls.Add(Me.btnPrintA4)
        Me.GB_ChoosPrint.Controls.Add(Me.btnInv)
        resources.ApplyResources(Me.GB_ChoosPrint, "GB_ChoosPrint")
        Me.GB_ChoosPrint.Name = "GB_ChoosPrint"
        Me.GB_ChoosPrint.TabStop = False
        '
        'btnInv
        '
        Me.btnInv.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.btnInv, "btnInv")
        Me.btnInv.Name = "btnInv"
        Me.btnInv.UseVisualStyleBackColor = False
        '
        'btnPrintA4
        '
        Me.btnPrintA4.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.btnPrintA4, "btnPrintA4")
        Me.btnPrintA4.Name = "btnPrintA4"
        Me.btnPrintA4.UseVisualStyleBackColor = False
        '
        'Frm_InvPrinting
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GB_ChoosPrint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Frm_InvPrinting"
        Me.GB_ChoosPrint.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GB_ChoosPrint As GroupBox
    Friend WithEvents btnInv As Button
    Friend WithEvents btnPrintA4 As Button
End Class
