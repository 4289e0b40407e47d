<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCarInfo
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Lbl_CurrentCounter = New System.Windows.Forms.Label()
        Me.Txt_CurrentCounter = New System.Windows.Forms.TextBox()
        Me.Txt_Prev = New System.Windows.Forms.TextBox()
        Me.Lbl_PrevCounteer = New System.Windows.Forms.Label()
        Me.Txt_Distance = New System.Windows.Forms.TextBox()
        Me.Lbl_Distance = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Lbl_CustomeNm = New System.Windows.Forms.Label()
        Me.Txt_PhoneNo = New System.Windows.Forms.TextBox()
        Me.Lbl_Phone = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataGridGift = New System.Windows.Forms.DataGridView()
        Me.Col_GiftBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CreateDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_PGiftValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CurrentValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridGift, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl_CurrentCounter
        '
        Me.Lbl_CurrentCounter.AutoSize = True
        Me.Lbl_CurrentCounter.Location = New System.Drawing.Point(462, 28)
        Me.Lbl_CurrentCounter.Name = "Lbl_CurrentCounter"
        Me.Lbl_CurrentCounter.Size = New System.Drawing.Size(66, 13)
        Me.Lbl_CurrentCounter.TabIndex = 0
        Me.Lbl_CurrentCounter.Text = "العداد الحالي"
        '
        'Txt_CurrentCounter
        '
        Me.Txt_CurrentCounter.Location = New System.Drawing.Point(444, 56)
        Me.Txt_CurrentCounter.Name = "Txt_CurrentCounter"
        Me.Txt_CurrentCounter.Size = New System.Drawing.Size(100, 20)
        Me.Txt_CurrentCounter.TabIndex = 1
        '
        'Txt_Prev
        '
        Me.Txt_Prev.Location = New System.Drawing.Point(549, 56)
        Me.Txt_Prev.Name = "Txt_Prev"
        Me.Txt_Prev.Size = New System.Drawing.Size(100, 20)
        Me.Txt_Prev.TabIndex = 3
        '
        'Lbl_PrevCounteer
        '
        Me.Lbl_PrevCounteer.AutoSize = True
        Me.Lbl_PrevCounteer.Location = New System.Drawing.Point(567, 28)
        Me.Lbl_PrevCounteer.Name = "Lbl_PrevCounteer"
        Me.Lbl_PrevCounteer.Size = New System.Drawing.Size(70, 13)
        Me.Lbl_PrevCounteer.TabIndex = 2
        Me.Lbl_PrevCounteer.Text = "العداد السابق"
        '
        'Txt_Distance
        '
        Me.Txt_Distance.Location = New System.Drawing.Point(334, 56)
        Me.Txt_Distance.Name = "Txt_Distance"
        Me.Txt_Distance.Size = New System.Drawing.Size(100, 20)
        Me.Txt_Distance.TabIndex = 5
        '
        'Lbl_Distance
        '
        Me.Lbl_Distance.AutoSize = True
        Me.Lbl_Distance.Location = New System.Drawing.Point(352, 28)
        Me.Lbl_Distance.Name = "Lbl_Distance"
        Me.Lbl_Distance.Size = New System.Drawing.Size(94, 13)
        Me.Lbl_Distance.TabIndex = 4
        Me.Lbl_Distance.Text = "المسافة المقطوعة"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(444, 156)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 7
        '
        'Lbl_CustomeNm
        '
        Me.Lbl_CustomeNm.AutoSize = True
        Me.Lbl_CustomeNm.Location = New System.Drawing.Point(567, 156)
        Me.Lbl_CustomeNm.Name = "Lbl_CustomeNm"
        Me.Lbl_CustomeNm.Size = New System.Drawing.Size(63, 13)
        Me.Lbl_CustomeNm.TabIndex = 6
        Me.Lbl_CustomeNm.Text = "أسم العميل"
        '
        'Txt_PhoneNo
        '
        Me.Txt_PhoneNo.Location = New System.Drawing.Point(119, 153)
        Me.Txt_PhoneNo.Name = "Txt_PhoneNo"
        Me.Txt_PhoneNo.Size = New System.Drawing.Size(100, 20)
        Me.Txt_PhoneNo.TabIndex = 9
        '
        'Lbl_Phone
        '
        Me.Lbl_Phone.AutoSize = True
        Me.Lbl_Phone.Location = New System.Drawing.Point(239, 159)
        Me.Lbl_Phone.Name = "Lbl_Phone"
        Me.Lbl_Phone.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Phone.TabIndex = 8
        Me.Lbl_Phone.Text = "الهاتف"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(526, 262)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "السيارات"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(301, 254)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "رقم السيارة"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(201, 254)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "تاريخ الاضافة"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(116, 254)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "نوع السيارة"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(33, 254)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "اخر زيارة"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(511, 313)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "صورة السيارة"
        '
        'DataGridGift
        '
        Me.DataGridGift.AllowUserToAddRows = False
        Me.DataGridGift.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridGift.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridGift.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridGift.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_GiftBarcode, Me.Col_CreateDate, Me.Col_PGiftValue, Me.Col_CurrentValue, Me.Column1})
        Me.DataGridGift.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.DataGridGift.Location = New System.Drawing.Point(12, 348)
        Me.DataGridGift.MultiSelect = False
        Me.DataGridGift.Name = "DataGridGift"
        Me.DataGridGift.ReadOnly = True
        Me.DataGridGift.RowHeadersVisible = False
        Me.DataGridGift.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridGift.Size = New System.Drawing.Size(641, 160)
        Me.DataGridGift.TabIndex = 136
        '
        'Col_GiftBarcode
        '
        Me.Col_GiftBarcode.DataPropertyName = "Gift_Barcode"
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Col_GiftBarcode.DefaultCellStyle = DataGridViewCellStyle1
        Me.Col_GiftBarcode.HeaderText = "المجموعة الفرعية"
        Me.Col_GiftBarcode.Name = "Col_GiftBarcode"
        Me.Col_GiftBarcode.ReadOnly = True
        Me.Col_GiftBarcode.ToolTipText = "المجموعة الفرعية"
        '
        'Col_CreateDate
        '
        Me.Col_CreateDate.DataPropertyName = "Create_Date"
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Col_CreateDate.DefaultCellStyle = DataGridViewCellStyle2
        Me.Col_CreateDate.HeaderText = "المادة"
        Me.Col_CreateDate.Name = "Col_CreateDate"
        Me.Col_CreateDate.ReadOnly = True
        Me.Col_CreateDate.ToolTipText = "المادة"
        '
        'Col_PGiftValue
        '
        Me.Col_PGiftValue.DataPropertyName = "Gift_Value"
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Col_PGiftValue.DefaultCellStyle = DataGridViewCellStyle3
        Me.Col_PGiftValue.HeaderText = "تاريخ التنظيم"
        Me.Col_PGiftValue.Name = "Col_PGiftValue"
        Me.Col_PGiftValue.ReadOnly = True
        Me.Col_PGiftValue.ToolTipText = "تاريخ التنظيم"
        '
        'Col_CurrentValue
        '
        Me.Col_CurrentValue.DataPropertyName = "CurrentValue"
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Col_CurrentValue.DefaultCellStyle = DataGridViewCellStyle4
        Me.Col_CurrentValue.HeaderText = "مسافة "
        Me.Col_CurrentValue.Name = "Col_CurrentValue"
        Me.Col_CurrentValue.ReadOnly = True
        Me.Col_CurrentValue.ToolTipText = "مسافة "
        '
        'Column1
        '
        Me.Column1.HeaderText = "المسافة المتبقية للغيار"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.ToolTipText = "المسافة المتبقية للغيار"
        '
        'FrmCarInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(665, 520)
        Me.Controls.Add(Me.DataGridGift)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txt_PhoneNo)
        Me.Controls.Add(Me.Lbl_Phone)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Lbl_CustomeNm)
        Me.Controls.Add(Me.Txt_Distance)
        Me.Controls.Add(Me.Lbl_Distance)
        Me.Controls.Add(Me.Txt_Prev)
        Me.Controls.Add(Me.Lbl_PrevCounteer)
        Me.Controls.Add(Me.Txt_CurrentCounter)
        Me.Controls.Add(Me.Lbl_CurrentCounter)
        Me.Name = "FrmCarInfo"
        Me.Text = "FrmCarInfo"
        CType(Me.DataGridGift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Lbl_CurrentCounter As Label
    Friend WithEvents Txt_CurrentCounter As TextBox
    Friend WithEvents Txt_Prev As TextBox
    Friend WithEvents Lbl_PrevCounteer As Label
    Friend WithEvents Txt_Distance As TextBox
    Friend WithEvents Lbl_Distance As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Lbl_CustomeNm As Label
    Friend WithEvents Txt_PhoneNo As TextBox
    Friend WithEvents Lbl_Phone As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents DataGridGift As DataGridView
    Friend WithEvents Col_GiftBarcode As DataGridViewTextBoxColumn
    Friend WithEvents Col_CreateDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_PGiftValue As DataGridViewTextBoxColumn
    Friend WithEvents Col_CurrentValue As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
End Class
