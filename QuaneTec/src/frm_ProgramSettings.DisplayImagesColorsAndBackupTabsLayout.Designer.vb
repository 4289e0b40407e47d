Partial Class frm_ProgramSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ProgramSettings))
        Me.TabP_DisplaySetting.Controls.Add(Me.lbl_ShowOrderSecreens)
        Me.TabP_DisplaySetting.Controls.Add(Me.cmbShowItemOfGroup)
        Me.TabP_DisplaySetting.Controls.Add(Me.lbl_ShowItemOfGroup)
        Me.TabP_DisplaySetting.Controls.Add(Me.cmbPriceOfSaleUnit)
        Me.TabP_DisplaySetting.Controls.Add(Me.lbl_PriceOfSaleUnit)
        Me.TabP_DisplaySetting.Controls.Add(Me.txtDisplayComSize)
        Me.TabP_DisplaySetting.Controls.Add(Me.lbl_DisplayComSize)
        Me.TabP_DisplaySetting.Controls.Add(Me.cmbDisplayScreenCom)
        Me.TabP_DisplaySetting.Controls.Add(Me.lbl_DisplayScreenCom)
        Me.TabP_DisplaySetting.Controls.Add(Me.txtXPosition)
        Me.TabP_DisplaySetting.Controls.Add(Me.lbl_XPosition)
        Me.TabP_DisplaySetting.Controls.Add(Me.txtYPosition)
        Me.TabP_DisplaySetting.Controls.Add(Me.lbl_YPosition)
        Me.TabP_DisplaySetting.Controls.Add(Me.cmdDesplayScreenActivity)
        Me.TabP_DisplaySetting.Controls.Add(Me.lbl_DesplayScreenActivity)
        Me.TabP_DisplaySetting.Controls.Add(Me.btn_Back8)
        Me.TabP_DisplaySetting.Controls.Add(Me.btn_SaveDisplayScreen)
        Me.TabP_DisplaySetting.Name = "TabP_DisplaySetting"
        '
        'Cmb_BalanceCom
        '
        resources.ApplyResources(Me.Cmb_BalanceCom, "Cmb_BalanceCom")
        Me.Cmb_BalanceCom.FormattingEnabled = True
        Me.Cmb_BalanceCom.Items.AddRange(New Object() {resources.GetString("Cmb_BalanceCom.Items"), resources.GetString("Cmb_BalanceCom.Items1"), resources.GetString("Cmb_BalanceCom.Items2"), resources.GetString("Cmb_BalanceCom.Items3"), resources.GetString("Cmb_BalanceCom.Items4"), resources.GetString("Cmb_BalanceCom.Items5"), resources.GetString("Cmb_BalanceCom.Items6"), resources.GetString("Cmb_BalanceCom.Items7"), resources.GetString("Cmb_BalanceCom.Items8"), resources.GetString("Cmb_BalanceCom.Items9")})
        Me.Cmb_BalanceCom.Name = "Cmb_BalanceCom"
        '
        'cmbBalanceCom
        '
        resources.ApplyResources(Me.cmbBalanceCom, "cmbBalanceCom")
        Me.cmbBalanceCom.FormattingEnabled = True
        Me.cmbBalanceCom.Items.AddRange(New Object() {resources.GetString("cmbBalanceCom.Items"), resources.GetString("cmbBalanceCom.Items1")})
        Me.cmbBalanceCom.Name = "cmbBalanceCom"
        '
        'lbl_BalanceDecvice
        '
        resources.ApplyResources(Me.lbl_BalanceDecvice, "lbl_BalanceDecvice")
        Me.lbl_BalanceDecvice.Name = "lbl_BalanceDecvice"
        '
        'Cmb_OrderInformationResolution
        '
        resources.ApplyResources(Me.Cmb_OrderInformationResolution, "Cmb_OrderInformationResolution")
        Me.Cmb_OrderInformationResolution.FormattingEnabled = True
        Me.Cmb_OrderInformationResolution.Items.AddRange(New Object() {resources.GetString("Cmb_OrderInformationResolution.Items"), resources.GetString("Cmb_OrderInformationResolution.Items1")})
        Me.Cmb_OrderInformationResolution.Name = "Cmb_OrderInformationResolution"
        '
        'lbl_OrderInformationResolution
        '
        resources.ApplyResources(Me.lbl_OrderInformationResolution, "lbl_OrderInformationResolution")
        Me.lbl_OrderInformationResolution.Name = "lbl_OrderInformationResolution"
        '
        'Cmb_DisplayCom
        '
        resources.ApplyResources(Me.Cmb_DisplayCom, "Cmb_DisplayCom")
        Me.Cmb_DisplayCom.FormattingEnabled = True
        Me.Cmb_DisplayCom.Items.AddRange(New Object() {resources.GetString("Cmb_DisplayCom.Items"), resources.GetString("Cmb_DisplayCom.Items1"), resources.GetString("Cmb_DisplayCom.Items2"), resources.GetString("Cmb_DisplayCom.Items3"), resources.GetString("Cmb_DisplayCom.Items4"), resources.GetString("Cmb_DisplayCom.Items5"), resources.GetString("Cmb_DisplayCom.Items6"), resources.GetString("Cmb_DisplayCom.Items7"), resources.GetString("Cmb_DisplayCom.Items8"), resources.GetString("Cmb_DisplayCom.Items9")})
        Me.Cmb_DisplayCom.Name = "Cmb_DisplayCom"
        '
        'txtOrderXPosition
        '
        resources.ApplyResources(Me.txtOrderXPosition, "txtOrderXPosition")
        Me.txtOrderXPosition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderXPosition.Name = "txtOrderXPosition"
        '
        'lbl_OrderXPosition
        '
        resources.ApplyResources(Me.lbl_OrderXPosition, "lbl_OrderXPosition")
        Me.lbl_OrderXPosition.Name = "lbl_OrderXPosition"
        '
        'txtOrderYPosition
        '
        resources.ApplyResources(Me.txtOrderYPosition, "txtOrderYPosition")
        Me.txtOrderYPosition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderYPosition.Name = "txtOrderYPosition"
        '
        'lbl_OrderYPosition
        '
        resources.ApplyResources(Me.lbl_OrderYPosition, "lbl_OrderYPosition")
        Me.lbl_OrderYPosition.Name = "lbl_OrderYPosition"
        '
        'cmbShowOrderSecreen
        '
        resources.ApplyResources(Me.cmbShowOrderSecreen, "cmbShowOrderSecreen")
        Me.cmbShowOrderSecreen.FormattingEnabled = True
        Me.cmbShowOrderSecreen.Items.AddRange(New Object() {resources.GetString("cmbShowOrderSecreen.Items"), resources.GetString("cmbShowOrderSecreen.Items1")})
        Me.cmbShowOrderSecreen.Name = "cmbShowOrderSecreen"
        '
        'lbl_ShowOrderSecreens
        '
        resources.ApplyResources(Me.lbl_ShowOrderSecreens, "lbl_ShowOrderSecreens")
        Me.lbl_ShowOrderSecreens.Name = "lbl_ShowOrderSecreens"
        '
        'cmbShowItemOfGroup
        '
        resources.ApplyResources(Me.cmbShowItemOfGroup, "cmbShowItemOfGroup")
        Me.cmbShowItemOfGroup.FormattingEnabled = True
        Me.cmbShowItemOfGroup.Items.AddRange(New Object() {resources.GetString("cmbShowItemOfGroup.Items"), resources.GetString("cmbShowItemOfGroup.Items1")})
        Me.cmbShowItemOfGroup.Name = "cmbShowItemOfGroup"
        '
        'lbl_ShowItemOfGroup
        '
        resources.ApplyResources(Me.lbl_ShowItemOfGroup, "lbl_ShowItemOfGroup")
        Me.lbl_ShowItemOfGroup.Name = "lbl_ShowItemOfGroup"
        '
        'cmbPriceOfSaleUnit
        '
        resources.ApplyResources(Me.cmbPriceOfSaleUnit, "cmbPriceOfSaleUnit")
        Me.cmbPriceOfSaleUnit.FormattingEnabled = True
        Me.cmbPriceOfSaleUnit.Items.AddRange(New Object() {resources.GetString("cmbPriceOfSaleUnit.Items"), resources.GetString("cmbPriceOfSaleUnit.Items1")})
        Me.cmbPriceOfSaleUnit.Name = "cmbPriceOfSaleUnit"
        '
        'lbl_PriceOfSaleUnit
        '
        resources.ApplyResources(Me.lbl_PriceOfSaleUnit, "lbl_PriceOfSaleUnit")
        Me.lbl_PriceOfSaleUnit.Name = "lbl_PriceOfSaleUnit"
        '
        'txtDisplayComSize
        '
        resources.ApplyResources(Me.txtDisplayComSize, "txtDisplayComSize")
        Me.txtDisplayComSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDisplayComSize.Name = "txtDisplayComSize"
        '
        'lbl_DisplayComSize
        '
        resources.ApplyResources(Me.lbl_DisplayComSize, "lbl_DisplayComSize")
        Me.lbl_DisplayComSize.Name = "lbl_DisplayComSize"
        '
        'cmbDisplayScreenCom
        '
        resources.ApplyResources(Me.cmbDisplayScreenCom, "cmbDisplayScreenCom")
        Me.cmbDisplayScreenCom.FormattingEnabled = True
        Me.cmbDisplayScreenCom.Items.AddRange(New Object() {resources.GetString("cmbDisplayScreenCom.Items"), resources.GetString("cmbDisplayScreenCom.Items1")})
        Me.cmbDisplayScreenCom.Name = "cmbDisplayScreenCom"
        '
        'lbl_DisplayScreenCom
        '
        resources.ApplyResources(Me.lbl_DisplayScreenCom, "lbl_DisplayScreenCom")
        Me.lbl_DisplayScreenCom.Name = "lbl_DisplayScreenCom"
        '
        'txtXPosition
        '
        resources.ApplyResources(Me.txtXPosition, "txtXPosition")
        Me.txtXPosition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtXPosition.Name = "txtXPosition"
        '
        'lbl_XPosition
        '
        resources.ApplyResources(Me.lbl_XPosition, "lbl_XPosition")
        Me.lbl_XPosition.Name = "lbl_XPosition"
        '
        'txtYPosition
        '
        resources.ApplyResources(Me.txtYPosition, "txtYPosition")
        Me.txtYPosition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYPosition.Name = "txtYPosition"
        '
        'lbl_YPosition
        '
        resources.ApplyResources(Me.lbl_YPosition, "lbl_YPosition")
        Me.lbl_YPosition.Name = "lbl_YPosition"
        '
        'cmdDesplayScreenActivity
        '
        resources.ApplyResources(Me.cmdDesplayScreenActivity, "cmdDesplayScreenActivity")
        Me.cmdDesplayScreenActivity.FormattingEnabled = True
        Me.cmdDesplayScreenActivity.Items.AddRange(New Object() {resources.GetString("cmdDesplayScreenActivity.Items"), resources.GetString("cmdDesplayScreenActivity.Items1")})
        Me.cmdDesplayScreenActivity.Name = "cmdDesplayScreenActivity"
        '
        'lbl_DesplayScreenActivity
        '
        resources.ApplyResources(Me.lbl_DesplayScreenActivity, "lbl_DesplayScreenActivity")
        Me.lbl_DesplayScreenActivity.Name = "lbl_DesplayScreenActivity"
        '
        'btn_Back8
        '
        resources.ApplyResources(Me.btn_Back8, "btn_Back8")
        Me.btn_Back8.Name = "btn_Back8"
        Me.btn_Back8.UseVisualStyleBackColor = True
        '
        'btn_SaveDisplayScreen
        '
        resources.ApplyResources(Me.btn_SaveDisplayScreen, "btn_SaveDisplayScreen")
        Me.btn_SaveDisplayScreen.Name = "btn_SaveDisplayScreen"
        Me.btn_SaveDisplayScreen.UseVisualStyleBackColor = True
        '
        'TabP_TabImage
        '
        resources.ApplyResources(Me.TabP_TabImage, "TabP_TabImage")
        Me.TabP_TabImage.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_TabImage.Controls.Add(Me.BtnTransfer)
        Me.TabP_TabImage.Controls.Add(Me.lbl_TransferImageToServer)
        Me.TabP_TabImage.Controls.Add(Me.PictureBox12)
        Me.TabP_TabImage.Controls.Add(Me.btn_DeleteLogoProductPanel)
        Me.TabP_TabImage.Controls.Add(Me.btn_DeleteImage)
        Me.TabP_TabImage.Controls.Add(Me.btnLoginPage)
        Me.TabP_TabImage.Controls.Add(Me.lbl_LoginLogo)
        Me.TabP_TabImage.Controls.Add(Me.btn_SaveImage)
        Me.TabP_TabImage.Controls.Add(Me.btnCloseAuto)
        Me.TabP_TabImage.Controls.Add(Me.lbl_CloseAccount)
        Me.TabP_TabImage.Controls.Add(Me.btnPrintLastInvoice)
        Me.TabP_TabImage.Controls.Add(Me.lbl_LastVaoucherPrint)
        Me.TabP_TabImage.Controls.Add(Me.btnItemOfGroupPNL)
        Me.TabP_TabImage.Controls.Add(Me.lbl_SaleScreen)
        Me.TabP_TabImage.Controls.Add(Me.btnOpenCash)
        Me.TabP_TabImage.Controls.Add(Me.lbl_CachPic)
        Me.TabP_TabImage.Controls.Add(Me.btnSearchAboutItemByName)
        Me.TabP_TabImage.Controls.Add(Me.lbl_SearchSubject)
        Me.TabP_TabImage.Controls.Add(Me.btnHold)
        Me.TabP_TabImage.Controls.Add(Me.lbl_WaitingBotton)
        Me.TabP_TabImage.Controls.Add(Me.btnFlavors)
        Me.TabP_TabImage.Controls.Add(Me.lbl_FlavorButtonPic)
        Me.TabP_TabImage.Controls.Add(Me.btnBottomLogo)
        Me.TabP_TabImage.Controls.Add(Me.lbl_BotomScreen)
        Me.TabP_TabImage.Controls.Add(Me.btn_Default1)
        Me.TabP_TabImage.Controls.Add(Me.btnOpenImage)
        Me.TabP_TabImage.Controls.Add(Me.lbl_LogoPic)
        Me.TabP_TabImage.Controls.Add(Me.PictureBox11)
        Me.TabP_TabImage.Controls.Add(Me.PictureBox9)
        Me.TabP_TabImage.Controls.Add(Me.PictureBox8)
        Me.TabP_TabImage.Controls.Add(Me.PictureBox7)
        Me.TabP_TabImage.Controls.Add(Me.PictureBox6)
        Me.TabP_TabImage.Controls.Add(Me.PictureBox5)
        Me.TabP_TabImage.Controls.Add(Me.PictureBox4)
        Me.TabP_TabImage.Controls.Add(Me.PictureBox3)
        Me.TabP_TabImage.Controls.Add(Me.PictureBox2)
        Me.TabP_TabImage.Controls.Add(Me.PictureBox1)
        Me.TabP_TabImage.Name = "TabP_TabImage"
        '
        'BtnTransfer
        '
        resources.ApplyResources(Me.BtnTransfer, "BtnTransfer")
        Me.BtnTransfer.Name = "BtnTransfer"
        Me.BtnTransfer.Tag = "Select Image"
        Me.BtnTransfer.UseVisualStyleBackColor = True
        '
        'lbl_TransferImageToServer
        '
        resources.ApplyResources(Me.lbl_TransferImageToServer, "lbl_TransferImageToServer")
        Me.lbl_TransferImageToServer.Name = "lbl_TransferImageToServer"
        '
        'PictureBox12
        '
        resources.ApplyResources(Me.PictureBox12, "PictureBox12")
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.TabStop = False
        '
        'btn_DeleteLogoProductPanel
        '
        resources.ApplyResources(Me.btn_DeleteLogoProductPanel, "btn_DeleteLogoProductPanel")
        Me.btn_DeleteLogoProductPanel.Name = "btn_DeleteLogoProductPanel"
        Me.btn_DeleteLogoProductPanel.Tag = "DeleteImage"
        Me.btn_DeleteLogoProductPanel.UseVisualStyleBackColor = True
        '
        'btn_DeleteImage
        '
        resources.ApplyResources(Me.btn_DeleteImage, "btn_DeleteImage")
        Me.btn_DeleteImage.Name = "btn_DeleteImage"
        Me.btn_DeleteImage.Tag = "DeleteImage"
        Me.btn_DeleteImage.UseVisualStyleBackColor = True
        '
        'btnLoginPage
        '
        resources.ApplyResources(Me.btnLoginPage, "btnLoginPage")
        Me.btnLoginPage.Name = "btnLoginPage"
        Me.btnLoginPage.Tag = "Select Image"
        Me.btnLoginPage.UseVisualStyleBackColor = True
        '
        'lbl_LoginLogo
        '
        resources.ApplyResources(Me.lbl_LoginLogo, "lbl_LoginLogo")
        Me.lbl_LoginLogo.Name = "lbl_LoginLogo"
        '
        'btn_SaveImage
        '
        resources.ApplyResources(Me.btn_SaveImage, "btn_SaveImage")
        Me.btn_SaveImage.Name = "btn_SaveImage"
        Me.btn_SaveImage.UseVisualStyleBackColor = True
        '
        'btnCloseAuto
        '
        resources.ApplyResources(Me.btnCloseAuto, "btnCloseAuto")
        Me.btnCloseAuto.Name = "btnCloseAuto"
        Me.btnCloseAuto.Tag = "Select Image"
        Me.btnCloseAuto.UseVisualStyleBackColor = True
        '
        'lbl_CloseAccount
        '
        resources.ApplyResources(Me.lbl_CloseAccount, "lbl_CloseAccount")
        Me.lbl_CloseAccount.Name = "lbl_CloseAccount"
        '
        'btnPrintLastInvoice
        '
        resources.ApplyResources(Me.btnPrintLastInvoice, "btnPrintLastInvoice")
        Me.btnPrintLastInvoice.Name = "btnPrintLastInvoice"
        Me.btnPrintLastInvoice.Tag = "Select Image"
        Me.btnPrintLastInvoice.UseVisualStyleBackColor = True
        '
        'lbl_LastVaoucherPrint
        '
        resources.ApplyResources(Me.lbl_LastVaoucherPrint, "lbl_LastVaoucherPrint")
        Me.lbl_LastVaoucherPrint.Name = "lbl_LastVaoucherPrint"
        '
        'btnItemOfGroupPNL
        '
        resources.ApplyResources(Me.btnItemOfGroupPNL, "btnItemOfGroupPNL")
        Me.btnItemOfGroupPNL.Name = "btnItemOfGroupPNL"
        Me.btnItemOfGroupPNL.Tag = "Select Image"
        Me.btnItemOfGroupPNL.UseVisualStyleBackColor = True
        '
        'lbl_SaleScreen
        '
        resources.ApplyResources(Me.lbl_SaleScreen, "lbl_SaleScreen")
        Me.lbl_SaleScreen.Name = "lbl_SaleScreen"
        '
        'btnOpenCash
        '
        resources.ApplyResources(Me.btnOpenCash, "btnOpenCash")
        Me.btnOpenCash.Name = "btnOpenCash"
        Me.btnOpenCash.Tag = "Select Image"
        Me.btnOpenCash.UseVisualStyleBackColor = True
        '
        'lbl_CachPic
        '
        resources.ApplyResources(Me.lbl_CachPic, "lbl_CachPic")
        Me.lbl_CachPic.Name = "lbl_CachPic"
        '
        'btnSearchAboutItemByName
        '
        resources.ApplyResources(Me.btnSearchAboutItemByName, "btnSearchAboutItemByName")
        Me.btnSearchAboutItemByName.Name = "btnSearchAboutItemByName"
        Me.btnSearchAboutItemByName.Tag = "Select Image"
        Me.btnSearchAboutItemByName.UseVisualStyleBackColor = True
        '
        'lbl_SearchSubject
        '
        resources.ApplyResources(Me.lbl_SearchSubject, "lbl_SearchSubject")
        Me.lbl_SearchSubject.Name = "lbl_SearchSubject"
        '
        'btnHold
        '
        resources.ApplyResources(Me.btnHold, "btnHold")
        Me.btnHold.Name = "btnHold"
        Me.btnHold.Tag = "Select Image"
        Me.btnHold.UseVisualStyleBackColor = True
        '
        'lbl_WaitingBotton
        '
        resources.ApplyResources(Me.lbl_WaitingBotton, "lbl_WaitingBotton")
        Me.lbl_WaitingBotton.Name = "lbl_WaitingBotton"
        '
        'btnFlavors
        '
        resources.ApplyResources(Me.btnFlavors, "btnFlavors")
        Me.btnFlavors.Name = "btnFlavors"
        Me.btnFlavors.Tag = "Select Image"
        Me.btnFlavors.UseVisualStyleBackColor = True
        '
        'lbl_FlavorButtonPic
        '
        resources.ApplyResources(Me.lbl_FlavorButtonPic, "lbl_FlavorButtonPic")
        Me.lbl_FlavorButtonPic.Name = "lbl_FlavorButtonPic"
        '
        'btnBottomLogo
        '
        resources.ApplyResources(Me.btnBottomLogo, "btnBottomLogo")
        Me.btnBottomLogo.Name = "btnBottomLogo"
        Me.btnBottomLogo.Tag = "Select Image"
        Me.btnBottomLogo.UseVisualStyleBackColor = True
        '
        'lbl_BotomScreen
        '
        resources.ApplyResources(Me.lbl_BotomScreen, "lbl_BotomScreen")
        Me.lbl_BotomScreen.Name = "lbl_BotomScreen"
        '
        'btn_Default1
        '
        resources.ApplyResources(Me.btn_Default1, "btn_Default1")
        Me.btn_Default1.Name = "btn_Default1"
        Me.btn_Default1.UseVisualStyleBackColor = True
        '
        'btnOpenImage
        '
        resources.ApplyResources(Me.btnOpenImage, "btnOpenImage")
        Me.btnOpenImage.Name = "btnOpenImage"
        Me.btnOpenImage.Tag = "Select Image"
        Me.btnOpenImage.UseVisualStyleBackColor = True
        '
        'lbl_LogoPic
        '
        resources.ApplyResources(Me.lbl_LogoPic, "lbl_LogoPic")
        Me.lbl_LogoPic.Name = "lbl_LogoPic"
        '
        'PictureBox11
        '
        resources.ApplyResources(Me.PictureBox11, "PictureBox11")
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.TabStop = False
        '
        'PictureBox9
        '
        resources.ApplyResources(Me.PictureBox9, "PictureBox9")
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.TabStop = False
        '
        'PictureBox8
        '
        resources.ApplyResources(Me.PictureBox8, "PictureBox8")
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'TabP_TabColors
        '
        resources.ApplyResources(Me.TabP_TabColors, "TabP_TabColors")
        Me.TabP_TabColors.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_TabColors.Controls.Add(Me.lblPriceDim)
        Me.TabP_TabColors.Controls.Add(Me.lblTxtDim)
        Me.TabP_TabColors.Controls.Add(Me.lbl_PriceSize)
        Me.TabP_TabColors.Controls.Add(Me.HScrollBar3)
        Me.TabP_TabColors.Controls.Add(Me.lbl_TxtSize)
        Me.TabP_TabColors.Controls.Add(Me.HScrollBar2)
        Me.TabP_TabColors.Controls.Add(Me.lblImgDim)
        Me.TabP_TabColors.Controls.Add(Me.lbl_ImgSize)
        Me.TabP_TabColors.Controls.Add(Me.HScrollBar1)
        Me.TabP_TabColors.Controls.Add(Me.lbl_CustomerFontSize)
        Me.TabP_TabColors.Controls.Add(Me.NumaricCustomerFontSize)
        Me.TabP_TabColors.Controls.Add(Me.Num_LineSize)
        Me.TabP_TabColors.Controls.Add(Me.lbl_LineSize)
        Me.TabP_TabColors.Controls.Add(Me.btn_Back9)
        Me.TabP_TabColors.Controls.Add(Me.btn_SaveSellScreen)
        Me.TabP_TabColors.Controls.Add(Me.cmdSellScreen)
        Me.TabP_TabColors.Controls.Add(Me.PictureBox10)
        Me.TabP_TabColors.Controls.Add(Me.S5)
        Me.TabP_TabColors.Controls.Add(Me.S6)
        Me.TabP_TabColors.Controls.Add(Me.S1)
        Me.TabP_TabColors.Controls.Add(Me.S3)
        Me.TabP_TabColors.Controls.Add(Me.S2)
        Me.TabP_TabColors.Controls.Add(Me.S7)
        Me.TabP_TabColors.Controls.Add(Me.S4)
        Me.TabP_TabColors.Name = "TabP_TabColors"
        '
        'lblPriceDim
        '
        resources.ApplyResources(Me.lblPriceDim, "lblPriceDim")
        Me.lblPriceDim.Name = "lblPriceDim"
        '
        'lblTxtDim
        '
        resources.ApplyResources(Me.lblTxtDim, "lblTxtDim")
        Me.lblTxtDim.Name = "lblTxtDim"
        '
        'lbl_PriceSize
        '
        resources.ApplyResources(Me.lbl_PriceSize, "lbl_PriceSize")
        Me.lbl_PriceSize.Name = "lbl_PriceSize"
        '
        'HScrollBar3
        '
        resources.ApplyResources(Me.HScrollBar3, "HScrollBar3")
        Me.HScrollBar3.Maximum = 30
        Me.HScrollBar3.Minimum = 6
        Me.HScrollBar3.Name = "HScrollBar3"
        Me.HScrollBar3.Value = 20
        '
        'lbl_TxtSize
        '
        resources.ApplyResources(Me.lbl_TxtSize, "lbl_TxtSize")
        Me.lbl_TxtSize.Name = "lbl_TxtSize"
        '
        'HScrollBar2
        '
        resources.ApplyResources(Me.HScrollBar2, "HScrollBar2")
        Me.HScrollBar2.Maximum = 30
        Me.HScrollBar2.Minimum = 6
        Me.HScrollBar2.Name = "HScrollBar2"
        Me.HScrollBar2.Value = 10
        '
        'lblImgDim
        '
        resources.ApplyResources(Me.lblImgDim, "lblImgDim")
        Me.lblImgDim.Name = "lblImgDim"
        '
        'lbl_ImgSize
        '
        resources.ApplyResources(Me.lbl_ImgSize, "lbl_ImgSize")
        Me.lbl_ImgSize.Name = "lbl_ImgSize"
        '
        'HScrollBar1
        '
        resources.ApplyResources(Me.HScrollBar1, "HScrollBar1")
        Me.HScrollBar1.Maximum = 110
        Me.HScrollBar1.Minimum = 50
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Value = 50
        '
        'lbl_CustomerFontSize
        '
        resources.ApplyResources(Me.lbl_CustomerFontSize, "lbl_CustomerFontSize")
        Me.lbl_CustomerFontSize.Name = "lbl_CustomerFontSize"
        '
        'NumaricCustomerFontSize
        '
        resources.ApplyResources(Me.NumaricCustomerFontSize, "NumaricCustomerFontSize")
        Me.NumaricCustomerFontSize.Name = "NumaricCustomerFontSize"
        '
        'Num_LineSize
        '
        resources.ApplyResources(Me.Num_LineSize, "Num_LineSize")
        Me.Num_LineSize.DecimalPlaces = 2
        Me.Num_LineSize.Name = "Num_LineSize"
        '
        'lbl_LineSize
        '
        resources.ApplyResources(Me.lbl_LineSize, "lbl_LineSize")
        Me.lbl_LineSize.Name = "lbl_LineSize"
        '
        'btn_Back9
        '
        resources.ApplyResources(Me.btn_Back9, "btn_Back9")
        Me.btn_Back9.Name = "btn_Back9"
        Me.btn_Back9.UseVisualStyleBackColor = True
        '
        'btn_SaveSellScreen
        '
        resources.ApplyResources(Me.btn_SaveSellScreen, "btn_SaveSellScreen")
        Me.btn_SaveSellScreen.Name = "btn_SaveSellScreen"
        Me.btn_SaveSellScreen.UseVisualStyleBackColor = True
        '
        'cmdSellScreen
        '
        resources.ApplyResources(Me.cmdSellScreen, "cmdSellScreen")
        Me.cmdSellScreen.FormattingEnabled = True
        Me.cmdSellScreen.Items.AddRange(New Object() {resources.GetString("cmdSellScreen.Items"), resources.GetString("cmdSellScreen.Items1"), resources.GetString("cmdSellScreen.Items2"), resources.GetString("cmdSellScreen.Items3"), resources.GetString("cmdSellScreen.Items4"), resources.GetString("cmdSellScreen.Items5"), resources.GetString("cmdSellScreen.Items6")})
        Me.cmdSellScreen.Name = "cmdSellScreen"
        '
        'PictureBox10
        '
        resources.ApplyResources(Me.PictureBox10, "PictureBox10")
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.TabStop = False
        '
        'S5
        '
        resources.ApplyResources(Me.S5, "S5")
        Me.S5.Controls.Add(Me.lbl_TextColor)
        Me.S5.Controls.Add(Me.txtForeColor5)
        Me.S5.Controls.Add(Me.btnForeColor6)
        Me.S5.Controls.Add(Me.txtbackColor5)
        Me.S5.Controls.Add(Me.lbl_BackgroundColor)
        Me.S5.Controls.Add(Me.btnBackColor5)
        Me.S5.Name = "S5"
        Me.S5.TabStop = False
        '
        'lbl_TextColor
        '
        resources.ApplyResources(Me.lbl_TextColor, "lbl_TextColor")
        Me.lbl_TextColor.Name = "lbl_TextColor"
        '
        'txtForeColor5
        '
        resources.ApplyResources(Me.txtForeColor5, "txtForeColor5")
        Me.txtForeColor5.Name = "txtForeColor5"
        '
        'btnForeColor6
        '
        resources.ApplyResources(Me.btnForeColor6, "btnForeColor6")
        Me.btnForeColor6.Name = "btnForeColor6"
        Me.btnForeColor6.UseVisualStyleBackColor = True
        '
        'txtbackColor5
        '
        resources.ApplyResources(Me.txtbackColor5, "txtbackColor5")
        Me.txtbackColor5.Name = "txtbackColor5"
        '
        'lbl_BackgroundColor
        '
        resources.ApplyResources(Me.lbl_BackgroundColor, "lbl_BackgroundColor")
        Me.lbl_BackgroundColor.Name = "lbl_BackgroundColor"
        '
        'btnBackColor5
        '
        resources.ApplyResources(Me.btnBackColor5, "btnBackColor5")
        Me.btnBackColor5.Name = "btnBackColor5"
        Me.btnBackColor5.UseVisualStyleBackColor = True
        '
        'S6
        '
        resources.ApplyResources(Me.S6, "S6")
        Me.S6.Controls.Add(Me.lbl_ForeColor6)
        Me.S6.Controls.Add(Me.txtForeColor6)
        Me.S6.Controls.Add(Me.btnForeColor5)
        Me.S6.Controls.Add(Me.txtBackColor6)
        Me.S6.Controls.Add(Me.lbl_BackColor6)
        Me.S6.Controls.Add(Me.btnBackColor6)
        Me.S6.Name = "S6"
        Me.S6.TabStop = False
        '
        'lbl_ForeColor6
        '
        resources.ApplyResources(Me.lbl_ForeColor6, "lbl_ForeColor6")
        Me.lbl_ForeColor6.Name = "lbl_ForeColor6"
        '
        'txtForeColor6
        '
        resources.ApplyResources(Me.txtForeColor6, "txtForeColor6")
        Me.txtForeColor6.Name = "txtForeColor6"
        '
        'btnForeColor5
        '
        resources.ApplyResources(Me.btnForeColor5, "btnForeColor5")
        Me.btnForeColor5.Name = "btnForeColor5"
        Me.btnForeColor5.UseVisualStyleBackColor = True
        '
        'txtBackColor6
        '
        resources.ApplyResources(Me.txtBackColor6, "txtBackColor6")
        Me.txtBackColor6.Name = "txtBackColor6"
        '
        'lbl_BackColor6
        '
        resources.ApplyResources(Me.lbl_BackColor6, "lbl_BackColor6")
        Me.lbl_BackColor6.Name = "lbl_BackColor6"
        '
        'btnBackColor6
        '
        resources.ApplyResources(Me.btnBackColor6, "btnBackColor6")
        Me.btnBackColor6.Name = "btnBackColor6"
        Me.btnBackColor6.UseVisualStyleBackColor = True
        '
        'S1
        '
        resources.ApplyResources(Me.S1, "S1")
        Me.S1.Controls.Add(Me.lbl_BGCSelectedItems)
        Me.S1.Controls.Add(Me.txtBGCSelectedItems)
        Me.S1.Controls.Add(Me.Button8)
        Me.S1.Controls.Add(Me.lbl_SelectionColorText2)
        Me.S1.Controls.Add(Me.txtselectionColorText2)
        Me.S1.Controls.Add(Me.Button5)
        Me.S1.Controls.Add(Me.lbl_SelectionColorText1)
        Me.S1.Controls.Add(Me.lbl_Backgroundtext2)
        Me.S1.Controls.Add(Me.lbl_ChangeColor)
        Me.S1.Controls.Add(Me.txtSelectionColorText1)
        Me.S1.Controls.Add(Me.btnChangeColor)
        Me.S1.Controls.Add(Me.txtbackgroundtext2)
        Me.S1.Controls.Add(Me.Button6)
        Me.S1.Controls.Add(Me.txtChangeColor)
        Me.S1.Controls.Add(Me.Button4)
        Me.S1.Controls.Add(Me.lbl_SelectionItemColor2)
        Me.S1.Controls.Add(Me.txtSelectionItemColor2)
        Me.S1.Controls.Add(Me.btnItemColor1)
        Me.S1.Controls.Add(Me.btnSelectionItemColor2)
        Me.S1.Controls.Add(Me.txtItemColor1)
        Me.S1.Controls.Add(Me.lbl_ItemColor1)
        Me.S1.Controls.Add(Me.lbl_TemColor2)
        Me.S1.Controls.Add(Me.btnSelectionItemColor1)
        Me.S1.Controls.Add(Me.txtItemColor2)
        Me.S1.Controls.Add(Me.lbl_Backgroundtext1)
        Me.S1.Controls.Add(Me.btnItemColor2)
        Me.S1.Controls.Add(Me.txtSelectionItemColor1)
        Me.S1.Controls.Add(Me.lbl_BackGruandColor1)
        Me.S1.Controls.Add(Me.txtbackgroundtext1)
        Me.S1.Controls.Add(Me.txtBackGruandColor1)
        Me.S1.Controls.Add(Me.lbl_SelectionItemColor1)
        Me.S1.Controls.Add(Me.BackGruandColor1)
        Me.S1.Controls.Add(Me.btnbavkgroundtext1)
        Me.S1.Name = "S1"
        Me.S1.TabStop = False
        '
        'lbl_BGCSelectedItems
        '
        resources.ApplyResources(Me.lbl_BGCSelectedItems, "lbl_BGCSelectedItems")
        Me.lbl_BGCSelectedItems.Name = "lbl_BGCSelectedItems"
        '
        'txtBGCSelectedItems
        '
        resources.ApplyResources(Me.txtBGCSelectedItems, "txtBGCSelectedItems")
        Me.txtBGCSelectedItems.Name = "txtBGCSelectedItems"
        '
        'Button8
        '
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'lbl_SelectionColorText2
        '
        resources.ApplyResources(Me.lbl_SelectionColorText2, "lbl_SelectionColorText2")
        Me.lbl_SelectionColorText2.Name = "lbl_SelectionColorText2"
        '
        'txtselectionColorText2
        '
        resources.ApplyResources(Me.txtselectionColorText2, "txtselectionColorText2")
        Me.txtselectionColorText2.Name = "txtselectionColorText2"
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'lbl_SelectionColorText1
        '
        resources.ApplyResources(Me.lbl_SelectionColorText1, "lbl_SelectionColorText1")
        Me.lbl_SelectionColorText1.Name = "lbl_SelectionColorText1"
        '
        'lbl_Backgroundtext2
        '
        resources.ApplyResources(Me.lbl_Backgroundtext2, "lbl_Backgroundtext2")
        Me.lbl_Backgroundtext2.Name = "lbl_Backgroundtext2"
        '
        'lbl_ChangeColor
        '
        resources.ApplyResources(Me.lbl_ChangeColor, "lbl_ChangeColor")
        Me.lbl_ChangeColor.Name = "lbl_ChangeColor"
        '
        'txtSelectionColorText1
        '
        resources.ApplyResources(Me.txtSelectionColorText1, "txtSelectionColorText1")
        Me.txtSelectionColorText1.Name = "txtSelectionColorText1"
        '
        'btnChangeColor
        '
        resources.ApplyResources(Me.btnChangeColor, "btnChangeColor")
        Me.btnChangeColor.Name = "btnChangeColor"
        Me.btnChangeColor.UseVisualStyleBackColor = True
        '
        'txtbackgroundtext2
        '
        resources.ApplyResources(Me.txtbackgroundtext2, "txtbackgroundtext2")
        Me.txtbackgroundtext2.Name = "txtbackgroundtext2"
        '
        'Button6
        '
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'txtChangeColor
        '
        resources.ApplyResources(Me.txtChangeColor, "txtChangeColor")
        Me.txtChangeColor.Name = "txtChangeColor"
        '
        'Button4
        '
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'lbl_SelectionItemColor2
        '
        resources.ApplyResources(Me.lbl_SelectionItemColor2, "lbl_SelectionItemColor2")
        Me.lbl_SelectionItemColor2.Name = "lbl_SelectionItemColor2"
        '
        'txtSelectionItemColor2
        '
        resources.ApplyResources(Me.txtSelectionItemColor2, "txtSelectionItemColor2")
        Me.txtSelectionItemColor2.Name = "txtSelectionItemColor2"
        '
        'btnItemColor1
        '
        resources.ApplyResources(Me.btnItemColor1, "btnItemColor1")
        Me.btnItemColor1.Name = "btnItemColor1"
        Me.btnItemColor1.UseVisualStyleBackColor = True
        '
        'btnSelectionItemColor2
        '
        resources.ApplyResources(Me.btnSelectionItemColor2, "btnSelectionItemColor2")
        Me.btnSelectionItemColor2.Name = "btnSelectionItemColor2"
        Me.btnSelectionItemColor2.UseVisualStyleBackColor = True
        '
        'txtItemColor1
        '
        resources.ApplyResources(Me.txtItemColor1, "txtItemColor1")
        Me.txtItemColor1.Name = "txtItemColor1"
        '
        'lbl_ItemColor1
        '
        resources.ApplyResources(Me.lbl_ItemColor1, "lbl_ItemColor1")
        Me.lbl_ItemColor1.Name = "lbl_ItemColor1"
        '
        'lbl_TemColor2
        '
        resources.ApplyResources(Me.lbl_TemColor2, "lbl_TemColor2")
        Me.lbl_TemColor2.Name = "lbl_TemColor2"
        '
        'btnSelectionItemColor1
        '
        resources.ApplyResources(Me.btnSelectionItemColor1, "btnSelectionItemColor1")
        Me.btnSelectionItemColor1.Name = "btnSelectionItemColor1"
        Me.btnSelectionItemColor1.UseVisualStyleBackColor = True
        '
        'txtItemColor2
        '
        resources.ApplyResources(Me.txtItemColor2, "txtItemColor2")
        Me.txtItemColor2.Name = "txtItemColor2"
        '
        'lbl_Backgroundtext1
        '
        resources.ApplyResources(Me.lbl_Backgroundtext1, "lbl_Backgroundtext1")
        Me.lbl_Backgroundtext1.Name = "lbl_Backgroundtext1"
        '
        'btnItemColor2
        '
        resources.ApplyResources(Me.btnItemColor2, "btnItemColor2")
        Me.btnItemColor2.Name = "btnItemColor2"
        Me.btnItemColor2.UseVisualStyleBackColor = True
        '
        'txtSelectionItemColor1
        '
        resources.ApplyResources(Me.txtSelectionItemColor1, "txtSelectionItemColor1")
        Me.txtSelectionItemColor1.Name = "txtSelectionItemColor1"
        '
        'lbl_BackGruandColor1
        '
        resources.ApplyResources(Me.lbl_BackGruandColor1, "lbl_BackGruandColor1")
        Me.lbl_BackGruandColor1.Name = "lbl_BackGruandColor1"
        '
        'txtbackgroundtext1
        '
        resources.ApplyResources(Me.txtbackgroundtext1, "txtbackgroundtext1")
        Me.txtbackgroundtext1.Name = "txtbackgroundtext1"
        '
        'txtBackGruandColor1
        '
        resources.ApplyResources(Me.txtBackGruandColor1, "txtBackGruandColor1")
        Me.txtBackGruandColor1.Name = "txtBackGruandColor1"
        '
        'lbl_SelectionItemColor1
        '
        resources.ApplyResources(Me.lbl_SelectionItemColor1, "lbl_SelectionItemColor1")
        Me.lbl_SelectionItemColor1.Name = "lbl_SelectionItemColor1"
        '
        'BackGruandColor1
        '
        resources.ApplyResources(Me.BackGruandColor1, "BackGruandColor1")
        Me.BackGruandColor1.Name = "BackGruandColor1"
        Me.BackGruandColor1.UseVisualStyleBackColor = True
        '
        'btnbavkgroundtext1
        '
        resources.ApplyResources(Me.btnbavkgroundtext1, "btnbavkgroundtext1")
        Me.btnbavkgroundtext1.Name = "btnbavkgroundtext1"
        Me.btnbavkgroundtext1.UseVisualStyleBackColor = True
        '
        'S3
        '
        resources.ApplyResources(Me.S3, "S3")
        Me.S3.Controls.Add(Me.txtBGColor3)
        Me.S3.Controls.Add(Me.lbl_BGColor3)
        Me.S3.Controls.Add(Me.Button7)
        Me.S3.Controls.Add(Me.lbl_ForeColor3)
        Me.S3.Controls.Add(Me.txtForeColor3)
        Me.S3.Controls.Add(Me.btnForeColor3)
        Me.S3.Controls.Add(Me.txtbackGroundColor3)
        Me.S3.Controls.Add(Me.lbl_BackGroundColor3)
        Me.S3.Controls.Add(Me.btnBackGoundColor3)
        Me.S3.Name = "S3"
        Me.S3.TabStop = False
        '
        'txtBGColor3
        '
        resources.ApplyResources(Me.txtBGColor3, "txtBGColor3")
        Me.txtBGColor3.Name = "txtBGColor3"
        '
        'lbl_BGColor3
        '
        resources.ApplyResources(Me.lbl_BGColor3, "lbl_BGColor3")
        Me.lbl_BGColor3.Name = "lbl_BGColor3"
        '
        'Button7
        '
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'lbl_ForeColor3
        '
        resources.ApplyResources(Me.lbl_ForeColor3, "lbl_ForeColor3")
        Me.lbl_ForeColor3.Name = "lbl_ForeColor3"
        '
        'txtForeColor3
        '
        resources.ApplyResources(Me.txtForeColor3, "txtForeColor3")
        Me.txtForeColor3.Name = "txtForeColor3"
        '
        'btnForeColor3
        '
        resources.ApplyResources(Me.btnForeColor3, "btnForeColor3")
        Me.btnForeColor3.Name = "btnForeColor3"
        Me.btnForeColor3.UseVisualStyleBackColor = True
        '
        'txtbackGroundColor3
        '
        resources.ApplyResources(Me.txtbackGroundColor3, "txtbackGroundColor3")
        Me.txtbackGroundColor3.Name = "txtbackGroundColor3"
        '
        'lbl_BackGroundColor3
        '
        resources.ApplyResources(Me.lbl_BackGroundColor3, "lbl_BackGroundColor3")
        Me.lbl_BackGroundColor3.Name = "lbl_BackGroundColor3"
        '
        'btnBackGoundColor3
        '
        resources.ApplyResources(Me.btnBackGoundColor3, "btnBackGoundColor3")
        Me.btnBackGoundColor3.Name = "btnBackGoundColor3"
        Me.btnBackGoundColor3.UseVisualStyleBackColor = True
        '
        'S2
        '
        resources.ApplyResources(Me.S2, "S2")
        Me.S2.Controls.Add(Me.lbl_ItemDescColor2)
        Me.S2.Controls.Add(Me.txtItemDescColor2)
        Me.S2.Controls.Add(Me.Button9)
        Me.S2.Controls.Add(Me.txtbackGroundColor2)
        Me.S2.Controls.Add(Me.lbl_ItemSelectionTextColor2)
        Me.S2.Controls.Add(Me.txtItemSelectionTextColor2)
        Me.S2.Controls.Add(Me.Button3)
        Me.S2.Controls.Add(Me.lbl_ItemPriceColor2)
        Me.S2.Controls.Add(Me.txtItemPriceColor2)
        Me.S2.Controls.Add(Me.Button2)
        Me.S2.Controls.Add(Me.lbl_BackGroundColor2)
        Me.S2.Controls.Add(Me.Button1)
        Me.S2.Name = "S2"
        Me.S2.TabStop = False
        '
        'lbl_ItemDescColor2
        '
        resources.ApplyResources(Me.lbl_ItemDescColor2, "lbl_ItemDescColor2")
        Me.lbl_ItemDescColor2.Name = "lbl_ItemDescColor2"
        '
        'txtItemDescColor2
        '
        resources.ApplyResources(Me.txtItemDescColor2, "txtItemDescColor2")
        Me.txtItemDescColor2.Name = "txtItemDescColor2"
        '
        'Button9
        '
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.Name = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'txtbackGroundColor2
        '
        resources.ApplyResources(Me.txtbackGroundColor2, "txtbackGroundColor2")
        Me.txtbackGroundColor2.Name = "txtbackGroundColor2"
        '
        'lbl_ItemSelectionTextColor2
        '
        resources.ApplyResources(Me.lbl_ItemSelectionTextColor2, "lbl_ItemSelectionTextColor2")
        Me.lbl_ItemSelectionTextColor2.Name = "lbl_ItemSelectionTextColor2"
        '
        'txtItemSelectionTextColor2
        '
        resources.ApplyResources(Me.txtItemSelectionTextColor2, "txtItemSelectionTextColor2")
        Me.txtItemSelectionTextColor2.Name = "txtItemSelectionTextColor2"
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'lbl_ItemPriceColor2
        '
        resources.ApplyResources(Me.lbl_ItemPriceColor2, "lbl_ItemPriceColor2")
        Me.lbl_ItemPriceColor2.Name = "lbl_ItemPriceColor2"
        '
        'txtItemPriceColor2
        '
        resources.ApplyResources(Me.txtItemPriceColor2, "txtItemPriceColor2")
        Me.txtItemPriceColor2.Name = "txtItemPriceColor2"
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lbl_BackGroundColor2
        '
        resources.ApplyResources(Me.lbl_BackGroundColor2, "lbl_BackGroundColor2")
        Me.lbl_BackGroundColor2.Name = "lbl_BackGroundColor2"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'S7
        '
        resources.ApplyResources(Me.S7, "S7")
        Me.S7.Controls.Add(Me.lbl_TextColor7)
        Me.S7.Controls.Add(Me.txtForeColor7)
        Me.S7.Controls.Add(Me.btnForeColor7)
        Me.S7.Controls.Add(Me.txtbackColor7)
        Me.S7.Controls.Add(Me.lbl_BackGroundColor11)
        Me.S7.Controls.Add(Me.btnBackColor7)
        Me.S7.Name = "S7"
        Me.S7.TabStop = False
        '
        'lbl_TextColor7
        '
        resources.ApplyResources(Me.lbl_TextColor7, "lbl_TextColor7")
        Me.lbl_TextColor7.Name = "lbl_TextColor7"
        '
        'txtForeColor7
        '
        resources.ApplyResources(Me.txtForeColor7, "txtForeColor7")
        Me.txtForeColor7.Name = "txtForeColor7"
        '
        'btnForeColor7
        '
        resources.ApplyResources(Me.btnForeColor7, "btnForeColor7")
        Me.btnForeColor7.Name = "btnForeColor7"
        Me.btnForeColor7.UseVisualStyleBackColor = True
        '
        'txtbackColor7
        '
        resources.ApplyResources(Me.txtbackColor7, "txtbackColor7")
        Me.txtbackColor7.Name = "txtbackColor7"
        '
        'lbl_BackGroundColor11
        '
        resources.ApplyResources(Me.lbl_BackGroundColor11, "lbl_BackGroundColor11")
        Me.lbl_BackGroundColor11.Name = "lbl_BackGroundColor11"
        '
        'btnBackColor7
        '
        resources.ApplyResources(Me.btnBackColor7, "btnBackColor7")
        Me.btnBackColor7.Name = "btnBackColor7"
        Me.btnBackColor7.UseVisualStyleBackColor = True
        '
        'S4
        '
        resources.ApplyResources(Me.S4, "S4")
        Me.S4.Controls.Add(Me.lbl_ForColor4)
        Me.S4.Controls.Add(Me.txtforColor4)
        Me.S4.Controls.Add(Me.btnForeColor4)
        Me.S4.Controls.Add(Me.txtbackColor4)
        Me.S4.Controls.Add(Me.lbl_BackColor4)
        Me.S4.Controls.Add(Me.btnBackColor4)
        Me.S4.Name = "S4"
        Me.S4.TabStop = False
        '
        'lbl_ForColor4
        '
        resources.ApplyResources(Me.lbl_ForColor4, "lbl_ForColor4")
        Me.lbl_ForColor4.Name = "lbl_ForColor4"
        '
        'txtforColor4
        '
        resources.ApplyResources(Me.txtforColor4, "txtforColor4")
        Me.txtforColor4.Name = "txtforColor4"
        '
        'btnForeColor4
        '
        resources.ApplyResources(Me.btnForeColor4, "btnForeColor4")
        Me.btnForeColor4.Name = "btnForeColor4"
        Me.btnForeColor4.UseVisualStyleBackColor = True
        '
        'txtbackColor4
        '
        resources.ApplyResources(Me.txtbackColor4, "txtbackColor4")
        Me.txtbackColor4.Name = "txtbackColor4"
        '
        'lbl_BackColor4
        '
        resources.ApplyResources(Me.lbl_BackColor4, "lbl_BackColor4")
        Me.lbl_BackColor4.Name = "lbl_BackColor4"
        '
        'btnBackColor4
        '
        resources.ApplyResources(Me.btnBackColor4, "btnBackColor4")
        Me.btnBackColor4.Name = "btnBackColor4"
        Me.btnBackColor4.UseVisualStyleBackColor = True
        '
        'TabP_TabBackup
        '
        resources.ApplyResources(Me.TabP_TabBackup, "TabP_TabBackup")
        Me.TabP_TabBackup.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_TabBackup.Controls.Add(Me.txtFirstPointStarting)
        Me.TabP_TabBackup.Controls.Add(Me.txt_transferserver)
        Me.TabP_TabBackup.Controls.Add(Me.lbl_backupserver)
        Me.TabP_TabBackup.Controls.Add(Me.btnClearAccPath)
        Me.TabP_TabBackup.Controls.Add(Me.CB_AutoBackup)
        Me.TabP_TabBackup.Controls.Add(Me.txtDiscountPer)
        Me.TabP_TabBackup.Controls.Add(Me.lbl_DiscountPer)
        Me.TabP_TabBackup.Controls.Add(Me.btn_SaveSalesScreenSettings)
        Me.TabP_TabBackup.Controls.Add(Me.btn_UndoSalesScreenSettings)
        Me.TabP_TabBackup.Controls.Add(Me.chkShowChngSalPricePass)
        Me.TabP_TabBackup.Controls.Add(Me.txtChangeSalePricePass)
        Me.TabP_TabBackup.Controls.Add(Me.lbl_ChangeSalePricePass)
        Me.TabP_TabBackup.Controls.Add(Me.CB_ChangeSalePrice)
        Me.TabP_TabBackup.Controls.Add(Me.chkShowDisComPass)
        Me.TabP_TabBackup.Controls.Add(Me.txtDiscountComboPass)
        Me.TabP_TabBackup.Controls.Add(Me.lbl_DiscountComboPass)
        Me.TabP_TabBackup.Controls.Add(Me.CB_DiscountOnCombo)
        Me.TabP_TabBackup.Controls.Add(Me.btnOpenAccPath)
        Me.TabP_TabBackup.Controls.Add(Me.txtBackupPathAcc)
        Me.TabP_TabBackup.Controls.Add(Me.btnOpenPath)
        Me.TabP_TabBackup.Controls.Add(Me.lbl_BackupPathAcc)
        Me.TabP_TabBackup.Controls.Add(Me.txtBackupPath)
        Me.TabP_TabBackup.Controls.Add(Me.lbl_BackupPath)
        Me.TabP_TabBackup.Controls.Add(Me.chkShowBackupPassword)
        Me.TabP_TabBackup.Controls.Add(Me.txtBackupPassword)
        Me.TabP_TabBackup.Controls.Add(Me.lbl_BackupPass)
        Me.TabP_TabBackup.Controls.Add(Me.btn_BackupSettingsSave)
        Me.TabP_TabBackup.Controls.Add(Me.btn_UndoBackupSettings)
        Me.TabP_TabBackup.Controls.Add(Me.CB_MessageOnExit)
        Me.TabP_TabBackup.Name = "TabP_TabBackup"
        '
        'txtFirstPointStarting
        '
        resources.ApplyResources(Me.txtFirstPointStarting, "txtFirstPointStarting")
        Me.txtFirstPointStarting.Name = "txtFirstPointStarting"
        '
        'txt_transferserver
        '
        resources.ApplyResources(Me.txt_transferserver, "txt_transferserver")
        Me.txt_transferserver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_transferserver.Name = "txt_transferserver"
        '
        'lbl_backupserver
        '
        resources.ApplyResources(Me.lbl_backupserver, "lbl_backupserver")
        Me.lbl_backupserver.Name = "lbl_backupserver"
        '
        'btnClearAccPath
        '
        resources.ApplyResources(Me.btnClearAccPath, "btnClearAccPath")
        Me.btnClearAccPath.Name = "btnClearAccPath"
        Me.btnClearAccPath.UseVisualStyleBackColor = True
        '
        'CB_AutoBackup
        '
        resources.ApplyResources(Me.CB_AutoBackup, "CB_AutoBackup")
        Me.CB_AutoBackup.Name = "CB_AutoBackup"
        Me.CB_AutoBackup.UseVisualStyleBackColor = True
        '
        'txtDiscountPer
        '
        resources.ApplyResources(Me.txtDiscountPer, "txtDiscountPer")
        Me.txtDiscountPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscountPer.Name = "txtDiscountPer"
        '
        'lbl_DiscountPer
        '
        resources.ApplyResources(Me.lbl_DiscountPer, "lbl_DiscountPer")
        Me.lbl_DiscountPer.Name = "lbl_DiscountPer"
        '
        'btn_SaveSalesScreenSettings
        '
        resources.ApplyResources(Me.btn_SaveSalesScreenSettings, "btn_SaveSalesScreenSettings")
        Me.btn_SaveSalesScreenSettings.Name = "btn_SaveSalesScreenSettings"
        Me.btn_SaveSalesScreenSettings.UseVisualStyleBackColor = True
        '
        'btn_UndoSalesScreenSettings
        '
        resources.ApplyResources(Me.btn_UndoSalesScreenSettings, "btn_UndoSalesScreenSettings")
        Me.btn_UndoSalesScreenSettings.Name = "btn_UndoSalesScreenSettings"
        Me.btn_UndoSalesScreenSettings.UseVisualStyleBackColor = True
        '
        'chkShowChngSalPricePass
        '
        resources.ApplyResources(Me.chkShowChngSalPricePass, "chkShowChngSalPricePass")
        Me.chkShowChngSalPricePass.Checked = True
        Me.chkShowChngSalPricePass.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowChngSalPricePass.Name = "chkShowChngSalPricePass"
        Me.chkShowChngSalPricePass.UseVisualStyleBackColor = True
        '
        'txtChangeSalePricePass
        '
        resources.ApplyResources(Me.txtChangeSalePricePass, "txtChangeSalePricePass")
        Me.txtChangeSalePricePass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChangeSalePricePass.Name = "txtChangeSalePricePass"
        '
        'lbl_ChangeSalePricePass
        '
        resources.ApplyResources(Me.lbl_ChangeSalePricePass, "lbl_ChangeSalePricePass")
        Me.lbl_ChangeSalePricePass.Name = "lbl_ChangeSalePricePass"
        '
        'CB_ChangeSalePrice
        '
        resources.ApplyResources(Me.CB_ChangeSalePrice, "CB_ChangeSalePrice")
        Me.CB_ChangeSalePrice.Name = "CB_ChangeSalePrice"
        Me.CB_ChangeSalePrice.UseVisualStyleBackColor = True
        '
        'chkShowDisComPass
        '
        resources.ApplyResources(Me.chkShowDisComPass, "chkShowDisComPass")
        Me.chkShowDisComPass.Checked = True
        Me.chkShowDisComPass.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowDisComPass.Name = "chkShowDisComPass"
        Me.chkShowDisComPass.UseVisualStyleBackColor = True
        '
        'txtDiscountComboPass
        '
        resources.ApplyResources(Me.txtDiscountComboPass, "txtDiscountComboPass")
        Me.txtDiscountComboPass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscountComboPass.Name = "txtDiscountComboPass"
        '
        'lbl_DiscountComboPass
        '
        resources.ApplyResources(Me.lbl_DiscountComboPass, "lbl_DiscountComboPass")
        Me.lbl_DiscountComboPass.Name = "lbl_DiscountComboPass"
        '
        'CB_DiscountOnCombo
        '
        resources.ApplyResources(Me.CB_DiscountOnCombo, "CB_DiscountOnCombo")
        Me.CB_DiscountOnCombo.Name = "CB_DiscountOnCombo"
        Me.CB_DiscountOnCombo.UseVisualStyleBackColor = True
        '
        'btnOpenAccPath
        '
        resources.ApplyResources(Me.btnOpenAccPath, "btnOpenAccPath")
        Me.btnOpenAccPath.Name = "btnOpenAccPath"
        Me.btnOpenAccPath.UseVisualStyleBackColor = True
        '
        'txtBackupPathAcc
        '
        resources.ApplyResources(Me.txtBackupPathAcc, "txtBackupPathAcc")
        Me.txtBackupPathAcc.BackColor = System.Drawing.Color.Azure
        Me.txtBackupPathAcc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBackupPathAcc.Name = "txtBackupPathAcc"
        Me.txtBackupPathAcc.ReadOnly = True
        '
        'btnOpenPath
        '
        resources.ApplyResources(Me.btnOpenPath, "btnOpenPath")
        Me.btnOpenPath.Name = "btnOpenPath"
        Me.btnOpenPath.UseVisualStyleBackColor = True
        '
        'lbl_BackupPathAcc
        '
        resources.ApplyResources(Me.lbl_BackupPathAcc, "lbl_BackupPathAcc")
        Me.lbl_BackupPathAcc.Name = "lbl_BackupPathAcc"
        '
        'txtBackupPath
        '
        resources.ApplyResources(Me.txtBackupPath, "txtBackupPath")
        Me.txtBackupPath.BackColor = System.Drawing.Color.Azure
        Me.txtBackupPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBackupPath.Name = "txtBackupPath"
        Me.txtBackupPath.ReadOnly = True
        '
        'lbl_BackupPath
        '
        resources.ApplyResources(Me.lbl_BackupPath, "lbl_BackupPath")
        Me.lbl_BackupPath.Name = "lbl_BackupPath"
        '
        'chkShowBackupPassword
        '
        resources.ApplyResources(Me.chkShowBackupPassword, "chkShowBackupPassword")
        Me.chkShowBackupPassword.Checked = True
        Me.chkShowBackupPassword.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowBackupPassword.Name = "chkShowBackupPassword"
        Me.chkShowBackupPassword.UseVisualStyleBackColor = True
        '
        'txtBackupPassword
        '
        resources.ApplyResources(Me.txtBackupPassword, "txtBackupPassword")
        Me.txtBackupPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBackupPassword.Name = "txtBackupPassword"
        '
        'lbl_BackupPass
        '
        resources.ApplyResources(Me.lbl_BackupPass, "lbl_BackupPass")
        Me.lbl_BackupPass.Name = "lbl_BackupPass"
        '
        'btn_BackupSettingsSave
        '
        resources.ApplyResources(Me.btn_BackupSettingsSave, "btn_BackupSettingsSave")
        Me.btn_BackupSettingsSave.Name = "btn_BackupSettingsSave"
        Me.btn_BackupSettingsSave.UseVisualStyleBackColor = True
        '
        'btn_UndoBackupSettings
        '
        resources.ApplyResources(Me.btn_UndoBackupSettings, "btn_UndoBackupSettings")
        Me.btn_UndoBackupSettings.Name = "btn_UndoBackupSettings"
        Me.btn_UndoBackupSettings.UseVisualStyleBackColor = True
        '
        'CB_MessageOnExit
        '
        resources.ApplyResources(Me.CB_MessageOnExit, "CB_MessageOnExit")
        Me.CB_MessageOnExit.Name = "CB_MessageOnExit"
        Me.CB_MessageOnExit.UseVisualStyleBackColor = True
        '
        'TabP_TabInventories
        '
        resources.ApplyResources(Me.TabP_TabInventories, "TabP_TabInventories")
        Me.TabP_TabInventories.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_TabInventories.Controls.Add(Me.btn_InventorySave)
        Me.TabP_TabInventories.Controls.Add(Me.btn_InventoryUndo)
        Me.TabP_TabInventories.Controls.Add(Me.CB_HideCurrQtyAndDiff)
        Me.TabP_TabInventories.Name = "TabP_TabInventories"
        '
        'btn_InventorySave
        '
        resources.ApplyResources(Me.btn_InventorySave, "btn_InventorySave")
        Me.btn_InventorySave.Name = "btn_InventorySave"
        Me.btn_InventorySave.UseVisualStyleBackColor = True
        '
        'btn_InventoryUndo
        '
        resources.ApplyResources(Me.btn_InventoryUndo, "btn_InventoryUndo")
        Me.btn_InventoryUndo.Name = "btn_InventoryUndo"
        Me.btn_InventoryUndo.UseVisualStyleBackColor = True
        '
        'CB_HideCurrQtyAndDiff
        '
        resources.ApplyResources(Me.CB_HideCurrQtyAndDiff, "CB_HideCurrQtyAndDiff")
        Me.CB_HideCurrQtyAndDiff.Name = "CB_HideCurrQtyAndDiff"
        Me.CB_HideCurrQtyAndDiff.UseVisualStyleBackColor = True
        '
        'TabP_TabActivePoints
        '
        resources.ApplyResources(Me.TabP_TabActivePoints, "TabP_TabActivePoints")
        Me.TabP_TabActivePoints.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_TabActivePoints.Controls.Add(Me.CB_AutoPointCust)
        Me.TabP_TabActivePoints.Controls.Add(Me.txt_AllChangeCount)
        Me.TabP_TabActivePoints.Controls.Add(Me.lbl_PointsCountRecived)
        Me.TabP_TabActivePoints.Controls.Add(Me.RB_FromTotal)
        Me.TabP_TabActivePoints.Controls.Add(Me.RB_ByQty)
        Me.TabP_TabActivePoints.Controls.Add(Me.RB_FromItems)
        Me.TabP_TabActivePoints.Controls.Add(Me.btn_SavePoint)
        Me.TabP_TabActivePoints.Controls.Add(Me.btn_UndoPoint)
        Me.TabP_TabActivePoints.Controls.Add(Me.txtPointValue)
        Me.TabP_TabActivePoints.Controls.Add(Me.lbl_PointValue1)
        Me.TabP_TabActivePoints.Controls.Add(Me.lblCarancyCode)
        Me.TabP_TabActivePoints.Controls.Add(Me.txtCurancyPointCount)
        Me.TabP_TabActivePoints.Controls.Add(Me.lbl_CurancyPointCount)
        Me.TabP_TabActivePoints.Controls.Add(Me.CB_ActiveSalesPoints)
        Me.TabP_TabActivePoints.Name = "TabP_TabActivePoints"
        '
        'CB_AutoPointCust
        '
        resources.ApplyResources(Me.CB_AutoPointCust, "CB_AutoPointCust")
        Me.CB_AutoPointCust.Name = "CB_AutoPointCust"
        Me.CB_AutoPointCust.UseVisualStyleBackColor = True
        '
        'txt_AllChangeCount
        '
        resources.ApplyResources(Me.txt_AllChangeCount, "txt_AllChangeCount")
        Me.txt_AllChangeCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_AllChangeCount.Name = "txt_AllChangeCount"
        '
        'lbl_PointsCountRecived
        '
        resources.ApplyResources(Me.lbl_PointsCountRecived, "lbl_PointsCountRecived")
        Me.lbl_PointsCountRecived.Name = "lbl_PointsCountRecived"
        '
        'RB_FromTotal
        '
        resources.ApplyResources(Me.RB_FromTotal, "RB_FromTotal")
        Me.RB_FromTotal.Checked = True
        Me.RB_FromTotal.Name = "RB_FromTotal"
        Me.RB_FromTotal.TabStop = True
        Me.RB_FromTotal.UseVisualStyleBackColor = True
        '
        'RB_ByQty
        '
        resources.ApplyResources(Me.RB_ByQty, "RB_ByQty")
        Me.RB_ByQty.Name = "RB_ByQty"
        Me.RB_ByQty.UseVisualStyleBackColor = True
        '
        'RB_FromItems
        '
        resources.ApplyResources(Me.RB_FromItems, "RB_FromItems")
        Me.RB_FromItems.Name = "RB_FromItems"
        Me.RB_FromItems.UseVisualStyleBackColor = True
        '
        'btn_SavePoint
        '
        resources.ApplyResources(Me.btn_SavePoint, "btn_SavePoint")
        Me.btn_SavePoint.Name = "btn_SavePoint"
        Me.btn_SavePoint.UseVisualStyleBackColor = True
        '
        'btn_UndoPoint
        '
        resources.ApplyResources(Me.btn_UndoPoint, "btn_UndoPoint")
        Me.btn_UndoPoint.Name = "btn_UndoPoint"
        Me.btn_UndoPoint.UseVisualStyleBackColor = True
        '
        'txtPointValue
        '
        resources.ApplyResources(Me.txtPointValue, "txtPointValue")
        Me.txtPointValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPointValue.Name = "txtPointValue"
        '
        'lbl_PointValue1
        '
        resources.ApplyResources(Me.lbl_PointValue1, "lbl_PointValue1")
        Me.lbl_PointValue1.Name = "lbl_PointValue1"
        '
        'lblCarancyCode
        '
        resources.ApplyResources(Me.lblCarancyCode, "lblCarancyCode")
        Me.lblCarancyCode.Name = "lblCarancyCode"
        '
        'txtCurancyPointCount
        '
        resources.ApplyResources(Me.txtCurancyPointCount, "txtCurancyPointCount")
        Me.txtCurancyPointCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurancyPointCount.Name = "txtCurancyPointCount"
        '
        'lbl_CurancyPointCount
        '
        resources.ApplyResources(Me.lbl_CurancyPointCount, "lbl_CurancyPointCount")
        Me.lbl_CurancyPointCount.Name = "lbl_CurancyPointCount"
        '
        'CB_ActiveSalesPoints
        '
        resources.ApplyResources(Me.CB_ActiveSalesPoints, "CB_ActiveSalesPoints")
        Me.CB_ActiveSalesPoints.Name = "CB_ActiveSalesPoints"
        Me.CB_ActiveSalesPoints.UseVisualStyleBackColor = True
        '
        'TabP_TabAccountIntegration
        '
        resources.ApplyResources(Me.TabP_TabAccountIntegration, "TabP_TabAccountIntegration")
        Me.TabP_TabAccountIntegration.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.TabP_TabAccountIntegration.Controls.Add(Me.lbl_TransDataServer)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.btn_transferserver)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.btn_TrasferSupplier)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.lbl_PurchaseTrans)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.lbl_AllPurchas)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.GV_AllMasterPurchase)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.btn_PurchTrans)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.btn_TranschequeAcc)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.dtpEndDate)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.dtpStartDate)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.lbl_FixPurchase)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.mtxtTransDateTo)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.mtxtTransDateFrom)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.Button10)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.lbl_ScaleRun)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.txtAccRunexe)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.btnAccRunexe)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.btn_Special)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.btn_SaveAccInteg)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.btn_UndoAccInteg)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.txtSalesAccount)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.lbl_SalesAccount)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.txtReturnSalesAccount)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.lbl_ReturnSalesAccount)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.txtPurchasesAccount)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.lbl_PurchasesAccount)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.txtReturnPurchasesAccount)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.lbl_ReturnPurchasesAccount)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.txtTaxAccount)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.lbl_TaxAccount)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.txtBoxAccount)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.lbl_BoxAccount)
        Me.TabP_TabAccountIntegration.Controls.Add(Me.CB_AccIntegration)
        Me.TabP_TabAccountIntegration.Name = "TabP_TabAccountIntegration"
        '
        'lbl_TransDataServer
        '
        resources.ApplyResources(Me.lbl_TransDataServer, "lbl_TransDataServer")
        Me.lbl_TransDataServer.Name = "lbl_TransDataServer"
        '
        'btn_transferserver
        '
        resources.ApplyResources(Me.btn_transferserver, "btn_transferserver")
        Me.btn_transferserver.Name = "btn_transferserver"
        Me.btn_transferserver.UseVisualStyleBackColor = True
    End Sub

End Class
