<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Settings))
        Me.btn_Maintenance = New System.Windows.Forms.Button()
        Me.btn_ChangeOrderDisplay = New System.Windows.Forms.Button()
        Me.btn_TraningCashier = New System.Windows.Forms.Button()
        Me.btn_Exist = New System.Windows.Forms.Button()
        Me.btn_RecepitCash = New System.Windows.Forms.Button()
        Me.btn_GiftVoucher1 = New System.Windows.Forms.Button()
        Me.btn_Manufacturing = New System.Windows.Forms.Button()
        Me.btn_RetInv = New System.Windows.Forms.Button()
        Me.btn_CarInformations = New System.Windows.Forms.Button()
        Me.Btn_ReceivablesSales1 = New System.Windows.Forms.Button()
        Me.Btn_Trans = New System.Windows.Forms.Button()
        Me.Btn_Dispatch = New System.Windows.Forms.Button()
        Me.btn_PriceChecker = New System.Windows.Forms.Button()
        Me.btn_ScreenOrders = New System.Windows.Forms.Button()
        Me.lbl_TransferInvoice = New System.Windows.Forms.Label()
        Me.btnTaxTransfer = New QuaneTec.ToggleButton()
        Me.SuspendLayout()
        '
        'btn_Maintenance
        '
        Me.btn_Maintenance.BackColor = System.Drawing.Color.White
        Me.btn_Maintenance.BackgroundImage = My.Resources.Resources.Success
        resources.ApplyResources(Me.btn_Maintenance, "btn_Maintenance")
        Me.btn_Maintenance.ImageKey = My.Resources.EnResources.Trans
        Me.btn_Maintenance.Name = "btn_Maintenance"
        Me.btn_Maintenance.UseVisualStyleBackColor = False
        '
        'btn_ChangeOrderDisplay
        '
        Me.btn_ChangeOrderDisplay.BackColor = System.Drawing.Color.White
        Me.btn_ChangeOrderDisplay.BackgroundImage = My.Resources.Resources.transfer
        resources.ApplyResources(Me.btn_ChangeOrderDisplay, "btn_ChangeOrderDisplay")
        Me.btn_ChangeOrderDisplay.ImageKey = My.Resources.EnResources.Trans
        Me.btn_ChangeOrderDisplay.Name = "btn_ChangeOrderDisplay"
        Me.btn_ChangeOrderDisplay.UseVisualStyleBackColor = False
        '
        'btn_TraningCashier
        '
        Me.btn_TraningCashier.BackColor = System.Drawing.Color.White
        Me.btn_TraningCashier.BackgroundImage = My.Resources.Resources.cashier_t
        resources.ApplyResources(Me.btn_TraningCashier, "btn_TraningCashier")
        Me.btn_TraningCashier.ImageKey = My.Resources.EnResources.Trans
        Me.btn_TraningCashier.Name = "btn_TraningCashier"
        Me.btn_TraningCashier.UseVisualStyleBackColor = False
        '
        'btn_Exist
        '
        Me.btn_Exist.BackColor = System.Drawing.Color.White
        Me.btn_Exist.BackgroundImage = My.Resources.Resources._1381330965_Log_Out
        resources.ApplyResources(Me.btn_Exist, "btn_Exist")
        Me.btn_Exist.ImageKey = My.Resources.EnResources.Trans
        Me.btn_Exist.Name = "btn_Exist"
        Me.btn_Exist.UseVisualStyleBackColor = False
        '
        'btn_RecepitCash
        '
        Me.btn_RecepitCash.BackColor = System.Drawing.Color.White
        Me.btn_RecepitCash.BackgroundImage = My.Resources.Resources._1381330872_Money
        resources.ApplyResources(Me.btn_RecepitCash, "btn_RecepitCash")
        Me.btn_RecepitCash.ImageKey = My.Resources.EnResources.Trans
        Me.btn_RecepitCash.Name = "btn_RecepitCash"
        Me.btn_RecepitCash.UseVisualStyleBackColor = False
        '
        'btn_GiftVoucher1
        '
        Me.btn_GiftVoucher1.BackColor = System.Drawing.Color.White
        Me.btn_GiftVoucher1.BackgroundImage = My.Resources.Resources.Gift
        resources.ApplyResources(Me.btn_GiftVoucher1, "btn_GiftVoucher1")
        Me.btn_GiftVoucher1.ImageKey = My.Resources.EnResources.Trans
        Me.btn_GiftVoucher1.Name = "btn_GiftVoucher1"
        Me.btn_GiftVoucher1.UseVisualStyleBackColor = False
        '
        'btn_Manufacturing
        '
        Me.btn_Manufacturing.BackColor = System.Drawing.Color.White
        Me.btn_Manufacturing.BackgroundImage = My.Resources.Resources.Manufacturing_Picture
        resources.ApplyResources(Me.btn_Manufacturing, "btn_Manufacturing")
        Me.btn_Manufacturing.ImageKey = My.Resources.EnResources.Trans
        Me.btn_Manufacturing.Name = "btn_Manufacturing"
        Me.btn_Manufacturing.UseVisualStyleBackColor = False
        '
        'btn_RetInv
        '
        Me.btn_RetInv.BackColor = System.Drawing.Color.White
        Me.btn_RetInv.BackgroundImage = My.Resources.Resources._1381330558_key_enter
        resources.ApplyResources(Me.btn_RetInv, "btn_RetInv")
        Me.btn_RetInv.ImageKey = My.Resources.EnResources.Trans
        Me.btn_RetInv.Name = "btn_RetInv"
        Me.btn_RetInv.UseVisualStyleBackColor = False
        '
        'btn_CarInformations
        '
        resources.ApplyResources(Me.btn_CarInformations, "btn_CarInformations")
        Me.btn_CarInformations.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_CarInformations.BackgroundImage = My.Resources.Resources.images__18_1
        Me.btn_CarInformations.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_CarInformations.ImageKey = My.Resources.EnResources.Trans
        Me.btn_CarInformations.Name = "btn_CarInformations"
        Me.btn_CarInformations.Tag = "Search"
        Me.btn_CarInformations.UseVisualStyleBackColor = False
        '
        'Btn_ReceivablesSales1
        '
        Me.Btn_ReceivablesSales1.BackColor = System.Drawing.Color.White
        Me.Btn_ReceivablesSales1.BackgroundImage = My.Resources.Resources.reports
        resources.ApplyResources(Me.Btn_ReceivablesSales1, "Btn_ReceivablesSales1")
        Me.Btn_ReceivablesSales1.ImageKey = My.Resources.EnResources.Trans
        Me.Btn_ReceivablesSales1.Name = "Btn_ReceivablesSales1"
        Me.Btn_ReceivablesSales1.UseVisualStyleBackColor = False
        '
        'Btn_Trans
        '
        Me.Btn_Trans.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Btn_Trans, "Btn_Trans")
        Me.Btn_Trans.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Btn_Trans.ImageKey = My.Resources.EnResources.Trans
        Me.Btn_Trans.Name = "Btn_Trans"
        Me.Btn_Trans.Tag = "Search"
        Me.Btn_Trans.UseVisualStyleBackColor = False
        '
        'Btn_Dispatch
        '
        Me.Btn_Dispatch.BackColor = System.Drawing.Color.White
        Me.Btn_Dispatch.BackgroundImage = My.Resources.Resources.DE
        resources.ApplyResources(Me.Btn_Dispatch, "Btn_Dispatch")
        Me.Btn_Dispatch.ImageKey = My.Resources.EnResources.Trans
        Me.Btn_Dispatch.Name = "Btn_Dispatch"
        Me.Btn_Dispatch.UseVisualStyleBackColor = False
        '
        'btn_PriceChecker
        '
        Me.btn_PriceChecker.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btn_PriceChecker, "btn_PriceChecker")
        Me.btn_PriceChecker.ImageKey = My.Resources.EnResources.Trans
        Me.btn_PriceChecker.Name = "btn_PriceChecker"
        Me.btn_PriceChecker.UseVisualStyleBackColor = False
        '
        'btn_ScreenOrders
        '
        Me.btn_ScreenOrders.BackColor = System.Drawing.Color.White
        Me.btn_ScreenOrders.BackgroundImage = My.Resources.Resources.screen
        Me.btn_ScreenOrders.ImageKey = My.Resources.EnResources.Trans
        resources.ApplyResources(Me.btn_ScreenOrders, "btn_ScreenOrders")
        Me.btn_ScreenOrders.Name = "btn_ScreenOrders"
        Me.btn_ScreenOrders.UseVisualStyleBackColor = False
        '
        'lbl_TransferInvoice
        '
        resources.ApplyResources(Me.lbl_TransferInvoice, "lbl_TransferInvoice")
        Me.lbl_TransferInvoice.Name = "lbl_TransferInvoice"
        '
        'btnTaxTransfer
        '
        resources.ApplyResources(Me.btnTaxTransfer, "btnTaxTransfer")
        Me.btnTaxTransfer.IsToggled = False
        Me.btnTaxTransfer.Name = "btnTaxTransfer"
        Me.btnTaxTransfer.UseVisualStyleBackColor = True
        '
        'frm_Settings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.lbl_TransferInvoice)
        Me.Controls.Add(Me.btnTaxTransfer)
        Me.Controls.Add(Me.btn_ScreenOrders)
        Me.Controls.Add(Me.btn_PriceChecker)
        Me.Controls.Add(Me.Btn_Dispatch)
        Me.Controls.Add(Me.Btn_Trans)
        Me.Controls.Add(Me.btn_Maintenance)
        Me.Controls.Add(Me.btn_ChangeOrderDisplay)
        Me.Controls.Add(Me.btn_TraningCashier)
        Me.Controls.Add(Me.Btn_ReceivablesSales1)
        Me.Controls.Add(Me.btn_Exist)
        Me.Controls.Add(Me.btn_RecepitCash)
        Me.Controls.Add(Me.btn_GiftVoucher1)
        Me.Controls.Add(Me.btn_Manufacturing)
        Me.Controls.Add(Me.btn_RetInv)
        Me.Controls.Add(Me.btn_CarInformations)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_RetInv As System.Windows.Forms.Button
    Friend WithEvents btn_Manufacturing As System.Windows.Forms.Button
    Friend WithEvents btn_GiftVoucher1 As System.Windows.Forms.Button
    Friend WithEvents btn_RecepitCash As System.Windows.Forms.Button
    Friend WithEvents btn_Exist As System.Windows.Forms.Button
    Friend WithEvents btn_TraningCashier As System.Windows.Forms.Button
    Friend WithEvents btn_ChangeOrderDisplay As System.Windows.Forms.Button
    Friend WithEvents btn_Maintenance As System.Windows.Forms.Button
    Friend WithEvents btn_CarInformations As Button
    Friend WithEvents Btn_ReceivablesSales1 As Button
    Friend WithEvents Btn_Trans As Button
    Friend WithEvents Btn_Dispatch As Button
    Friend WithEvents btn_PriceChecker As System.Windows.Forms.Button
    Friend WithEvents btn_ScreenOrders As System.Windows.Forms.Button
    Friend WithEvents btnTaxTransfer As QuaneTec.ToggleButton
    Friend WithEvents lbl_TransferInvoice As Label
End Class
