<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SearchReservationByID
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SearchReservationByID))
        Me.lbl_OrderNo = New System.Windows.Forms.Label()
        Me.btn_Done = New System.Windows.Forms.Button()
        Me.btn_Exit1 = New System.Windows.Forms.Button()
        Me.tbRID = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lbl_OrderNo
        '
        resources.ApplyResources(Me.lbl_OrderNo, "lbl_OrderNo")
        Me.lbl_OrderNo.ForeColor = System.Drawing.Color.Black
        Me.lbl_OrderNo.ImageKey = My.Resources.ArResources.String1
        Me.lbl_OrderNo.Name = "lbl_OrderNo"
        '
        'btn_Done
        '
        resources.ApplyResources(Me.btn_Done, "btn_Done")
        Me.btn_Done.ImageKey = My.Resources.ArResources.String1
        Me.btn_Done.Name = "btn_Done"
        Me.btn_Done.UseVisualStyleBackColor = True
        '
        'btn_Exit1
        '
        resources.ApplyResources(Me.btn_Exit1, "btn_Exit1")
        Me.btn_Exit1.ImageKey = My.Resources.ArResources.String1
        Me.btn_Exit1.Name = "btn_Exit1"
        Me.btn_Exit1.UseVisualStyleBackColor = True
        '
        'tbRID
        '
        resources.ApplyResources(Me.tbRID, "tbRID")
        Me.tbRID.Name = "tbRID"
        '
        'frm_SearchReservationByID
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.tbRID)
        Me.Controls.Add(Me.btn_Exit1)
        Me.Controls.Add(Me.btn_Done)
        Me.Controls.Add(Me.lbl_OrderNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_SearchReservationByID"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Magenta
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_OrderNo As Label
    Friend WithEvents btn_Done As Button
    Friend WithEvents btn_Exit1 As Button
    Friend WithEvents tbRID As TextBox
End Class
