<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceiptCash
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReceiptCash))
        Me.lblReceiptCashLastTimeText = New System.Windows.Forms.Label()
        Me.txtCashInDrawer = New System.Windows.Forms.TextBox()
        Me.lblCashInDrawer = New System.Windows.Forms.Label()
        Me.lblReceiptCashLastTime = New System.Windows.Forms.Label()
        Me.txtReceiptValue = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.mtbEndTime = New System.Windows.Forms.MaskedTextBox()
        Me.mtbStartTime = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.brnDoeAndSave = New System.Windows.Forms.Button()
        Me.ErrorProviderTime = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.ErrorProviderTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblReceiptCashLastTimeText
        '
        resources.ApplyResources(Me.lblReceiptCashLastTimeText, "lblReceiptCashLastTimeText")
        Me.ErrorProviderTime.SetError(Me.lblReceiptCashLastTimeText, resources.GetString("lblReceiptCashLastTimeText.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblReceiptCashLastTimeText, CType(resources.GetObject("lblReceiptCashLastTimeText.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblReceiptCashLastTimeText, CType(resources.GetObject("lblReceiptCashLastTimeText.IconPadding"), Integer))
        Me.lblReceiptCashLastTimeText.Name = "lblReceiptCashLastTimeText"
        '
        'txtCashInDrawer
        '
        resources.ApplyResources(Me.txtCashInDrawer, "txtCashInDrawer")
        Me.txtCashInDrawer.BackColor = System.Drawing.Color.White
        Me.txtCashInDrawer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.txtCashInDrawer, resources.GetString("txtCashInDrawer.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtCashInDrawer, CType(resources.GetObject("txtCashInDrawer.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtCashInDrawer, CType(resources.GetObject("txtCashInDrawer.IconPadding"), Integer))
        Me.txtCashInDrawer.Name = "txtCashInDrawer"
        Me.txtCashInDrawer.ReadOnly = True
        Me.txtCashInDrawer.TabStop = False
        '
        'lblCashInDrawer
        '
        resources.ApplyResources(Me.lblCashInDrawer, "lblCashInDrawer")
        Me.ErrorProviderTime.SetError(Me.lblCashInDrawer, resources.GetString("lblCashInDrawer.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblCashInDrawer, CType(resources.GetObject("lblCashInDrawer.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblCashInDrawer, CType(resources.GetObject("lblCashInDrawer.IconPadding"), Integer))
        Me.lblCashInDrawer.Name = "lblCashInDrawer"
        '
        'lblReceiptCashLastTime
        '
        resources.ApplyResources(Me.lblReceiptCashLastTime, "lblReceiptCashLastTime")
        Me.ErrorProviderTime.SetError(Me.lblReceiptCashLastTime, resources.GetString("lblReceiptCashLastTime.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.lblReceiptCashLastTime, CType(resources.GetObject("lblReceiptCashLastTime.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.lblReceiptCashLastTime, CType(resources.GetObject("lblReceiptCashLastTime.IconPadding"), Integer))
        Me.lblReceiptCashLastTime.Name = "lblReceiptCashLastTime"
        '
        'txtReceiptValue
        '
        resources.ApplyResources(Me.txtReceiptValue, "txtReceiptValue")
        Me.txtReceiptValue.BackColor = System.Drawing.Color.White
        Me.txtReceiptValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ErrorProviderTime.SetError(Me.txtReceiptValue, resources.GetString("txtReceiptValue.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.txtReceiptValue, CType(resources.GetObject("txtReceiptValue.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.txtReceiptValue, CType(resources.GetObject("txtReceiptValue.IconPadding"), Integer))
        Me.txtReceiptValue.Name = "txtReceiptValue"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.ErrorProviderTime.SetError(Me.Label1, resources.GetString("Label1.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label1, CType(resources.GetObject("Label1.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label1, CType(resources.GetObject("Label1.IconPadding"), Integer))
        Me.Label1.Name = "Label1"
        '
        'dtpStartDate
        '
        resources.ApplyResources(Me.dtpStartDate, "dtpStartDate")
        Me.dtpStartDate.Checked = False
        Me.ErrorProviderTime.SetError(Me.dtpStartDate, resources.GetString("dtpStartDate.Error"))
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ErrorProviderTime.SetIconAlignment(Me.dtpStartDate, CType(resources.GetObject("dtpStartDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.dtpStartDate, CType(resources.GetObject("dtpStartDate.IconPadding"), Integer))
        Me.dtpStartDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpStartDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpStartDate.Name = "dtpStartDate"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.ErrorProviderTime.SetError(Me.Label7, resources.GetString("Label7.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label7, CType(resources.GetObject("Label7.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label7, CType(resources.GetObject("Label7.IconPadding"), Integer))
        Me.Label7.Name = "Label7"
        '
        'dtpEndDate
        '
        resources.ApplyResources(Me.dtpEndDate, "dtpEndDate")
        Me.dtpEndDate.Checked = False
        Me.ErrorProviderTime.SetError(Me.dtpEndDate, resources.GetString("dtpEndDate.Error"))
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ErrorProviderTime.SetIconAlignment(Me.dtpEndDate, CType(resources.GetObject("dtpEndDate.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.dtpEndDate, CType(resources.GetObject("dtpEndDate.IconPadding"), Integer))
        Me.dtpEndDate.MaxDate = New Date(2030, 12, 31, 0, 0, 0, 0)
        Me.dtpEndDate.MinDate = New Date(2012, 1, 1, 0, 0, 0, 0)
        Me.dtpEndDate.Name = "dtpEndDate"
        '
        'mtbEndTime
        '
        resources.ApplyResources(Me.mtbEndTime, "mtbEndTime")
        Me.ErrorProviderTime.SetError(Me.mtbEndTime, resources.GetString("mtbEndTime.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.mtbEndTime, CType(resources.GetObject("mtbEndTime.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.mtbEndTime, CType(resources.GetObject("mtbEndTime.IconPadding"), Integer))
        Me.mtbEndTime.Name = "mtbEndTime"
        Me.mtbEndTime.ValidatingType = GetType(Date)
        '
        'mtbStartTime
        '
        resources.ApplyResources(Me.mtbStartTime, "mtbStartTime")
        Me.ErrorProviderTime.SetError(Me.mtbStartTime, resources.GetString("mtbStartTime.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.mtbStartTime, CType(resources.GetObject("mtbStartTime.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.mtbStartTime, CType(resources.GetObject("mtbStartTime.IconPadding"), Integer))
        Me.mtbStartTime.Name = "mtbStartTime"
        Me.mtbStartTime.ValidatingType = GetType(Date)
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.ErrorProviderTime.SetError(Me.Label6, resources.GetString("Label6.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label6, CType(resources.GetObject("Label6.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label6, CType(resources.GetObject("Label6.IconPadding"), Integer))
        Me.Label6.Name = "Label6"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.ErrorProviderTime.SetError(Me.Label10, resources.GetString("Label10.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label10, CType(resources.GetObject("Label10.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label10, CType(resources.GetObject("Label10.IconPadding"), Integer))
        Me.Label10.Name = "Label10"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.ErrorProviderTime.SetError(Me.Label8, resources.GetString("Label8.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.Label8, CType(resources.GetObject("Label8.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.Label8, CType(resources.GetObject("Label8.IconPadding"), Integer))
        Me.Label8.Name = "Label8"
        '
        'brnDoeAndSave
        '
        resources.ApplyResources(Me.brnDoeAndSave, "brnDoeAndSave")
        Me.ErrorProviderTime.SetError(Me.brnDoeAndSave, resources.GetString("brnDoeAndSave.Error"))
        Me.ErrorProviderTime.SetIconAlignment(Me.brnDoeAndSave, CType(resources.GetObject("brnDoeAndSave.IconAlignment"), System.Windows.Forms.ErrorIconAlignment))
        Me.ErrorProviderTime.SetIconPadding(Me.brnDoeAndSave, CType(resources.GetObject("brnDoeAndSave.IconPadding"), Integer))
        Me.brnDoeAndSave.Name = "brnDoeAndSave"
        Me.brnDoeAndSave.TabStop = False
        Me.brnDoeAndSave.UseVisualStyleBackColor = True
        '
        'ErrorProviderTime
        '
        Me.ErrorProviderTime.ContainerControl = Me
        resources.ApplyResources(Me.ErrorProviderTime, "ErrorProviderTime")
        '
        'frmReceiptCash
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblReceiptCashLastTimeText)
        Me.Controls.Add(Me.txtCashInDrawer)
        Me.Controls.Add(Me.lblCashInDrawer)
        Me.Controls.Add(Me.lblReceiptCashLastTime)
        Me.Controls.Add(Me.txtReceiptValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.mtbEndTime)
        Me.Controls.Add(Me.mtbStartTime)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.brnDoeAndSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReceiptCash"
        CType(Me.ErrorProviderTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblReceiptCashLastTimeText As System.Windows.Forms.Label
    Friend WithEvents txtCashInDrawer As System.Windows.Forms.TextBox
    Friend WithEvents lblCashInDrawer As System.Windows.Forms.Label
    Friend WithEvents lblReceiptCashLastTime As System.Windows.Forms.Label
    Friend WithEvents txtReceiptValue As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents mtbEndTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbStartTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents brnDoeAndSave As System.Windows.Forms.Button
    Friend WithEvents ErrorProviderTime As System.Windows.Forms.ErrorProvider
End Class
