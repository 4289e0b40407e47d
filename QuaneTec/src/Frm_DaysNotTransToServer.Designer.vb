<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_DaysNotTransToServer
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
        Me.Dgv_InvNotTrans = New System.Windows.Forms.DataGridView()
        Me.btn_InvNoTrans = New System.Windows.Forms.Button()
        Me.lbl_InvNotTrans = New System.Windows.Forms.Label()
        Me.lblInvNotTrans = New System.Windows.Forms.Label()
        Me.col_InvNotTrans = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Dgv_InvNotTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Dgv_InvNotTrans
        '
        Me.Dgv_InvNotTrans.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.Dgv_InvNotTrans.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv_InvNotTrans.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_InvNotTrans})
        Me.Dgv_InvNotTrans.Location = New System.Drawing.Point(2, 0)
        Me.Dgv_InvNotTrans.Name = "Dgv_InvNotTrans"
        Me.Dgv_InvNotTrans.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Dgv_InvNotTrans.Size = New System.Drawing.Size(545, 438)
        Me.Dgv_InvNotTrans.TabIndex = 0
        '
        'btn_InvNoTrans
        '
        Me.btn_InvNoTrans.Location = New System.Drawing.Point(431, 459)
        Me.btn_InvNoTrans.Name = "btn_InvNoTrans"
        Me.btn_InvNoTrans.Size = New System.Drawing.Size(116, 48)
        Me.btn_InvNoTrans.TabIndex = 1
        Me.btn_InvNoTrans.Text = "عدد الفواتير الغير مرحلة"
        Me.btn_InvNoTrans.UseVisualStyleBackColor = True
        Me.btn_InvNoTrans.Visible = False
        '
        'lbl_InvNotTrans
        '
        Me.lbl_InvNotTrans.AutoSize = True
        Me.lbl_InvNotTrans.Location = New System.Drawing.Point(12, 477)
        Me.lbl_InvNotTrans.Name = "lbl_InvNotTrans"
        Me.lbl_InvNotTrans.Size = New System.Drawing.Size(92, 13)
        Me.lbl_InvNotTrans.TabIndex = 2
        Me.lbl_InvNotTrans.Text = "الفواتير الغير مرحلة"
        Me.lbl_InvNotTrans.Visible = False
        '
        'lblInvNotTrans
        '
        Me.lblInvNotTrans.AutoSize = True
        Me.lblInvNotTrans.Location = New System.Drawing.Point(127, 477)
        Me.lblInvNotTrans.Name = "lblInvNotTrans"
        Me.lblInvNotTrans.Size = New System.Drawing.Size(13, 13)
        Me.lblInvNotTrans.TabIndex = 3
        Me.lblInvNotTrans.Text = "0"
        Me.lblInvNotTrans.Visible = False
        '
        'col_InvNotTrans
        '
        Me.col_InvNotTrans.DataPropertyName = "RowGaps"
        Me.col_InvNotTrans.HeaderText = "الفواتير الغير مرحله"
        Me.col_InvNotTrans.Name = "col_InvNotTrans"
        Me.col_InvNotTrans.Width = 120
        '
        'Frm_DaysNotTransToServer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(551, 542)
        Me.Controls.Add(Me.lblInvNotTrans)
        Me.Controls.Add(Me.lbl_InvNotTrans)
        Me.Controls.Add(Me.btn_InvNoTrans)
        Me.Controls.Add(Me.Dgv_InvNotTrans)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Frm_DaysNotTransToServer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_DaysNotTransToServer"
        CType(Me.Dgv_InvNotTrans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Dgv_InvNotTrans As DataGridView
    Friend WithEvents btn_InvNoTrans As Button
    Friend WithEvents lbl_InvNotTrans As Label
    Friend WithEvents lblInvNotTrans As Label
    Friend WithEvents col_InvNotTrans As DataGridViewTextBoxColumn
End Class
