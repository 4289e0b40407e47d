<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_AgingCredit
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
        Me.DataGridViewAgingCredit = New System.Windows.Forms.DataGridView()
        Me.credit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Paid1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Recepi1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cust_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cust_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_AgingCreditA4 = New System.Windows.Forms.Button()
        CType(Me.DataGridViewAgingCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewAgingCredit
        '
        Me.DataGridViewAgingCredit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewAgingCredit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.credit, Me.Paid1, Me.Recepi1, Me.Cust_ID, Me.Cust_Name})
        Me.DataGridViewAgingCredit.Location = New System.Drawing.Point(12, 56)
        Me.DataGridViewAgingCredit.Name = "DataGridViewAgingCredit"
        Me.DataGridViewAgingCredit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DataGridViewAgingCredit.Size = New System.Drawing.Size(820, 458)
        Me.DataGridViewAgingCredit.TabIndex = 0
        '
        'credit
        '
        Me.credit.DataPropertyName = "credit"
        Me.credit.HeaderText = "credit"
        Me.credit.Name = "credit"
        '
        'Paid1
        '
        Me.Paid1.DataPropertyName = "Paid1"
        Me.Paid1.HeaderText = "المدفوعات"
        Me.Paid1.Name = "Paid1"
        '
        'Recepi1
        '
        Me.Recepi1.DataPropertyName = "Recepi1"
        Me.Recepi1.HeaderText = "القبوضات 1-30"
        Me.Recepi1.Name = "Recepi1"
        '
        'Cust_ID
        '
        Me.Cust_ID.DataPropertyName = "Cust_ID1"
        Me.Cust_ID.HeaderText = "رمز العميل"
        Me.Cust_ID.Name = "Cust_ID"
        '
        'Cust_Name
        '
        Me.Cust_Name.DataPropertyName = "Cust_Name"
        Me.Cust_Name.HeaderText = "أسم الزبون"
        Me.Cust_Name.Name = "Cust_Name"
        Me.Cust_Name.Width = 250
        '
        'btn_AgingCreditA4
        '
        Me.btn_AgingCreditA4.Location = New System.Drawing.Point(377, 595)
        Me.btn_AgingCreditA4.Name = "btn_AgingCreditA4"
        Me.btn_AgingCreditA4.Size = New System.Drawing.Size(75, 46)
        Me.btn_AgingCreditA4.TabIndex = 1
        Me.btn_AgingCreditA4.Text = "Button1"
        Me.btn_AgingCreditA4.UseVisualStyleBackColor = True
        '
        'frm_AgingCredit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(905, 708)
        Me.Controls.Add(Me.btn_AgingCreditA4)
        Me.Controls.Add(Me.DataGridViewAgingCredit)
        Me.Name = "frm_AgingCredit"
        Me.Text = "frm_AgingCredit"
        CType(Me.DataGridViewAgingCredit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridViewAgingCredit As DataGridView
    Friend WithEvents credit As DataGridViewTextBoxColumn
    Friend WithEvents Paid1 As DataGridViewTextBoxColumn
    Friend WithEvents Recepi1 As DataGridViewTextBoxColumn
    Friend WithEvents Cust_ID As DataGridViewTextBoxColumn
    Friend WithEvents Cust_Name As DataGridViewTextBoxColumn
    Friend WithEvents btn_AgingCreditA4 As Button
End Class
