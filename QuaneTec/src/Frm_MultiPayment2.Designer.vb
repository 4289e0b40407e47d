<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_MultiPayment2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_MultiPayment2))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.button0 = New System.Windows.Forms.Button()
        Me.buttonc = New System.Windows.Forms.Button()
        Me.button7 = New System.Windows.Forms.Button()
        Me.button8 = New System.Windows.Forms.Button()
        Me.button9 = New System.Windows.Forms.Button()
        Me.button4 = New System.Windows.Forms.Button()
        Me.button5 = New System.Windows.Forms.Button()
        Me.button6 = New System.Windows.Forms.Button()
        Me.button3 = New System.Windows.Forms.Button()
        Me.button2 = New System.Windows.Forms.Button()
        Me.button1 = New System.Windows.Forms.Button()
        Me.lbl_Change = New System.Windows.Forms.Label()
        Me.lbltotalEBT = New System.Windows.Forms.Label()
        Me.Change = New System.Windows.Forms.Label()
        Me.lbl_Swipe = New System.Windows.Forms.Label()
        Me.ok = New System.Windows.Forms.TextBox()
        Me.lbl_TotalNew = New System.Windows.Forms.Label()
        Me.Total = New System.Windows.Forms.Label()
        Me.lblTotalPaymentTypes = New System.Windows.Forms.Label()
        Me.lbl_TotalPaymentTypes = New System.Windows.Forms.Label()
        Me.btn_BackMulti = New System.Windows.Forms.Button()
        Me.Gv_multiPayment = New System.Windows.Forms.DataGridView()
        Me.col_Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PayTypeA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_paymentTypeE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_totalETB = New System.Windows.Forms.Label()
        CType(Me.Gv_multiPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDone
        '
        Me.btnDone.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnDone, "btnDone")
        Me.btnDone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDone.ImageKey = My.Resources.ArResources.PayBack
        Me.btnDone.Name = "btnDone"
        Me.btnDone.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.ImageKey = My.Resources.ArResources.PayBack
        Me.Button10.Name = "Button10"
        Me.Button10.TabStop = False
        Me.Button10.UseVisualStyleBackColor = False
        '
        'button0
        '
        Me.button0.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button0, "button0")
        Me.button0.ImageKey = My.Resources.ArResources.PayBack
        Me.button0.Name = "button0"
        Me.button0.TabStop = False
        Me.button0.UseVisualStyleBackColor = False
        '
        'buttonc
        '
        Me.buttonc.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.buttonc, "buttonc")
        Me.buttonc.ForeColor = System.Drawing.Color.Red
        Me.buttonc.ImageKey = My.Resources.ArResources.PayBack
        Me.buttonc.Name = "buttonc"
        Me.buttonc.TabStop = False
        Me.buttonc.UseVisualStyleBackColor = False
        '
        'button7
        '
        Me.button7.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button7, "button7")
        Me.button7.ImageKey = My.Resources.ArResources.PayBack
        Me.button7.Name = "button7"
        Me.button7.TabStop = False
        Me.button7.UseVisualStyleBackColor = False
        '
        'button8
        '
        Me.button8.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button8, "button8")
        Me.button8.ImageKey = My.Resources.ArResources.PayBack
        Me.button8.Name = "button8"
        Me.button8.TabStop = False
        Me.button8.UseVisualStyleBackColor = False
        '
        'button9
        '
        Me.button9.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button9, "button9")
        Me.button9.ImageKey = My.Resources.ArResources.PayBack
        Me.button9.Name = "button9"
        Me.button9.TabStop = False
        Me.button9.UseVisualStyleBackColor = False
        '
        'button4
        '
        Me.button4.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button4, "button4")
        Me.button4.ImageKey = My.Resources.ArResources.PayBack
        Me.button4.Name = "button4"
        Me.button4.TabStop = False
        Me.button4.UseVisualStyleBackColor = False
        '
        'button5
        '
        Me.button5.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button5, "button5")
        Me.button5.ImageKey = My.Resources.ArResources.PayBack
        Me.button5.Name = "button5"
        Me.button5.TabStop = False
        Me.button5.UseVisualStyleBackColor = False
        '
        'button6
        '
        Me.button6.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button6, "button6")
        Me.button6.ImageKey = My.Resources.ArResources.PayBack
        Me.button6.Name = "button6"
        Me.button6.TabStop = False
        Me.button6.UseVisualStyleBackColor = False
        '
        'button3
        '
        Me.button3.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button3, "button3")
        Me.button3.ImageKey = My.Resources.ArResources.PayBack
        Me.button3.Name = "button3"
        Me.button3.TabStop = False
        Me.button3.UseVisualStyleBackColor = False
        '
        'button2
        '
        Me.button2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button2, "button2")
        Me.button2.ImageKey = My.Resources.ArResources.PayBack
        Me.button2.Name = "button2"
        Me.button2.TabStop = False
        Me.button2.UseVisualStyleBackColor = False
        '
        'button1
        '
        Me.button1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.button1, "button1")
        Me.button1.ImageKey = My.Resources.ArResources.PayBack
        Me.button1.Name = "button1"
        Me.button1.TabStop = False
        Me.button1.UseVisualStyleBackColor = False
        '
        'lbl_Change
        '
        resources.ApplyResources(Me.lbl_Change, "lbl_Change")
        Me.lbl_Change.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Change.ImageKey = My.Resources.ArResources.PayBack
        Me.lbl_Change.Name = "lbl_Change"
        '
        'lbltotalEBT
        '
        Me.lbltotalEBT.ForeColor = System.Drawing.Color.Lime
        Me.lbltotalEBT.ImageKey = My.Resources.ArResources.PayBack
        resources.ApplyResources(Me.lbltotalEBT, "lbltotalEBT")
        Me.lbltotalEBT.Name = "lbltotalEBT"
        '
        'Change
        '
        resources.ApplyResources(Me.Change, "Change")
        Me.Change.ForeColor = System.Drawing.Color.Navy
        Me.Change.ImageKey = My.Resources.ArResources.PayBack
        Me.Change.Name = "Change"
        '
        'lbl_Swipe
        '
        resources.ApplyResources(Me.lbl_Swipe, "lbl_Swipe")
        Me.lbl_Swipe.ForeColor = System.Drawing.Color.Red
        Me.lbl_Swipe.Name = "lbl_Swipe"
        '
        'ok
        '
        Me.ok.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.ok, "ok")
        Me.ok.ForeColor = System.Drawing.Color.Green
        Me.ok.Name = "ok"
        '
        'lbl_TotalNew
        '
        resources.ApplyResources(Me.lbl_TotalNew, "lbl_TotalNew")
        Me.lbl_TotalNew.ForeColor = System.Drawing.Color.Lime
        Me.lbl_TotalNew.ImageKey = My.Resources.ArResources.PayBack
        Me.lbl_TotalNew.Name = "lbl_TotalNew"
        '
        'Total
        '
        resources.ApplyResources(Me.Total, "Total")
        Me.Total.ForeColor = System.Drawing.Color.Lime
        Me.Total.ImageKey = My.Resources.ArResources.PayBack
        Me.Total.Name = "Total"
        '
        'lblTotalPaymentTypes
        '
        resources.ApplyResources(Me.lblTotalPaymentTypes, "lblTotalPaymentTypes")
        Me.lblTotalPaymentTypes.ForeColor = System.Drawing.Color.Navy
        Me.lblTotalPaymentTypes.ImageKey = My.Resources.ArResources.PayBack
        Me.lblTotalPaymentTypes.Name = "lblTotalPaymentTypes"
        '
        'lbl_TotalPaymentTypes
        '
        resources.ApplyResources(Me.lbl_TotalPaymentTypes, "lbl_TotalPaymentTypes")
        Me.lbl_TotalPaymentTypes.ForeColor = System.Drawing.Color.Navy
        Me.lbl_TotalPaymentTypes.ImageKey = My.Resources.ArResources.PayBack
        Me.lbl_TotalPaymentTypes.Name = "lbl_TotalPaymentTypes"
        '
        'btn_BackMulti
        '
        resources.ApplyResources(Me.btn_BackMulti, "btn_BackMulti")
        Me.btn_BackMulti.Name = "btn_BackMulti"
        Me.btn_BackMulti.UseVisualStyleBackColor = True
        '
        'Gv_multiPayment
        '
        Me.Gv_multiPayment.AllowUserToAddRows = False
        Me.Gv_multiPayment.AllowUserToDeleteRows = False
        Me.Gv_multiPayment.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gv_multiPayment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.Gv_multiPayment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Gv_multiPayment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Id, Me.col_PayTypeA, Me.col_paymentTypeE, Me.col_Value})
        resources.ApplyResources(Me.Gv_multiPayment, "Gv_multiPayment")
        Me.Gv_multiPayment.MultiSelect = False
        Me.Gv_multiPayment.Name = "Gv_multiPayment"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Gv_multiPayment.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.Gv_multiPayment.ShowCellErrors = False
        '
        'col_Id
        '
        resources.ApplyResources(Me.col_Id, "col_Id")
        Me.col_Id.Name = "col_Id"
        '
        'col_PayTypeA
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col_PayTypeA.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.col_PayTypeA, "col_PayTypeA")
        Me.col_PayTypeA.Name = "col_PayTypeA"
        Me.col_PayTypeA.ReadOnly = True
        '
        'col_paymentTypeE
        '
        resources.ApplyResources(Me.col_paymentTypeE, "col_paymentTypeE")
        Me.col_paymentTypeE.Name = "col_paymentTypeE"
        '
        'col_Value
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.col_Value.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.col_Value, "col_Value")
        Me.col_Value.Name = "col_Value"
        '
        'lbl_totalETB
        '
        resources.ApplyResources(Me.lbl_totalETB, "lbl_totalETB")
        Me.lbl_totalETB.ForeColor = System.Drawing.Color.Lime
        Me.lbl_totalETB.ImageKey = My.Resources.ArResources.PayBack
        Me.lbl_totalETB.Name = "lbl_totalETB"
        '
        'Frm_MultiPayment2
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_totalETB)
        Me.Controls.Add(Me.lbl_Change)
        Me.Controls.Add(Me.lbltotalEBT)
        Me.Controls.Add(Me.Change)
        Me.Controls.Add(Me.lbl_Swipe)
        Me.Controls.Add(Me.ok)
        Me.Controls.Add(Me.lbl_TotalNew)
        Me.Controls.Add(Me.Total)
        Me.Controls.Add(Me.lblTotalPaymentTypes)
        Me.Controls.Add(Me.lbl_TotalPaymentTypes)
        Me.Controls.Add(Me.btn_BackMulti)
        Me.Controls.Add(Me.Gv_multiPayment)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.button0)
        Me.Controls.Add(Me.buttonc)
        Me.Controls.Add(Me.button7)
        Me.Controls.Add(Me.button8)
        Me.Controls.Add(Me.button9)
        Me.Controls.Add(Me.button4)
        Me.Controls.Add(Me.button5)
        Me.Controls.Add(Me.button6)
        Me.Controls.Add(Me.button3)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm_MultiPayment2"
        CType(Me.Gv_multiPayment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnDone As Button
    Private WithEvents Button10 As Button
    Private WithEvents button0 As Button
    Private WithEvents buttonc As Button
    Private WithEvents button7 As Button
    Private WithEvents button8 As Button
    Private WithEvents button9 As Button
    Private WithEvents button4 As Button
    Private WithEvents button5 As Button
    Private WithEvents button6 As Button
    Private WithEvents button3 As Button
    Private WithEvents button2 As Button
    Private WithEvents button1 As Button
    Friend WithEvents lbl_Change As Label
    Friend WithEvents lbltotalEBT As Label
    Friend WithEvents Change As Label
    Friend WithEvents lbl_Swipe As Label
    Private WithEvents ok As TextBox
    Friend WithEvents lbl_TotalNew As Label
    Friend WithEvents Total As Label
    Friend WithEvents lblTotalPaymentTypes As Label
    Friend WithEvents lbl_TotalPaymentTypes As Label
    Friend WithEvents btn_BackMulti As Button
    Friend WithEvents Gv_multiPayment As DataGridView
    Friend WithEvents col_Id As DataGridViewTextBoxColumn
    Friend WithEvents col_PayTypeA As DataGridViewTextBoxColumn
    Friend WithEvents col_paymentTypeE As DataGridViewTextBoxColumn
    Friend WithEvents col_Value As DataGridViewTextBoxColumn
    Friend WithEvents lbl_totalETB As Label
End Class
