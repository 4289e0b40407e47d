<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_customerWithKeyBoard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_customerWithKeyBoard))
        Me.miniToolStrip = New System.Windows.Forms.ToolStrip()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_CustCard = New System.Windows.Forms.Label()
        Me.tbPointCardAsVisaNumber = New System.Windows.Forms.TextBox()
        Me.lbl_CustName = New System.Windows.Forms.Label()
        Me.lbl_CustNote = New System.Windows.Forms.Label()
        Me.lbl_City = New System.Windows.Forms.Label()
        Me.lbl_Address2 = New System.Windows.Forms.Label()
        Me.lbl_CustAddress = New System.Windows.Forms.Label()
        Me.lbl_CustPhonNo = New System.Windows.Forms.Label()
        Me.PanalMenue = New System.Windows.Forms.Panel()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.btn_IdentfyCustomer = New System.Windows.Forms.Button()
        Me.btn_LockUnock = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.btn_Credit = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btn_CustomerNew = New System.Windows.Forms.Button()
        Me.btn_Main = New System.Windows.Forms.Button()
        Me.btn_PlaceOrder = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txt_subDivision = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btn_DeliveryInst = New System.Windows.Forms.Button()
        Me.txt_CustAddress2 = New System.Windows.Forms.TextBox()
        Me.cmbCountry = New System.Windows.Forms.ComboBox()
        Me.lbl_CountryName = New System.Windows.Forms.Label()
        Me.lbl_ZipCode = New System.Windows.Forms.Label()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.lbl_ZDeliveryValue = New System.Windows.Forms.Label()
        Me.lbl_Region = New System.Windows.Forms.LinkLabel()
        Me.Cmd_Region = New System.Windows.Forms.ComboBox()
        Me.Cmd_City = New System.Windows.Forms.ComboBox()
        Me.lblValueInCurrence = New System.Windows.Forms.Label()
        Me.lbl_EndContract = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Btn_CustGift = New System.Windows.Forms.Button()
        Me.CB_CustClientIdentifier = New System.Windows.Forms.CheckBox()
        Me.txt_D_No = New System.Windows.Forms.TextBox()
        Me.lbl_CustRegisterDate = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.txtCustPhone = New System.Windows.Forms.TextBox()
        Me.txt_CustAddress1 = New System.Windows.Forms.TextBox()
        Me.txtCustNo = New System.Windows.Forms.TextBox()
        Me.txt_CustName = New System.Windows.Forms.TextBox()
        Me.txt_city = New System.Windows.Forms.TextBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.PanalMenue.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'miniToolStrip
        '
        Me.miniToolStrip.CanOverflow = False
        Me.miniToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.miniToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        resources.ApplyResources(Me.miniToolStrip, "miniToolStrip")
        Me.miniToolStrip.Name = "miniToolStrip"
        Me.miniToolStrip.TabStop = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_CustCard)
        Me.GroupBox1.Controls.Add(Me.tbPointCardAsVisaNumber)
        Me.GroupBox1.Controls.Add(Me.lbl_CustName)
        Me.GroupBox1.Controls.Add(Me.lbl_CustNote)
        Me.GroupBox1.Controls.Add(Me.lbl_City)
        Me.GroupBox1.Controls.Add(Me.lbl_Address2)
        Me.GroupBox1.Controls.Add(Me.lbl_CustAddress)
        Me.GroupBox1.Controls.Add(Me.lbl_CustPhonNo)
        Me.GroupBox1.Controls.Add(Me.PanalMenue)
        Me.GroupBox1.Controls.Add(Me.btn_Main)
        Me.GroupBox1.Controls.Add(Me.btn_PlaceOrder)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.txt_subDivision)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.btn_DeliveryInst)
        Me.GroupBox1.Controls.Add(Me.txt_CustAddress2)
        Me.GroupBox1.Controls.Add(Me.cmbCountry)
        Me.GroupBox1.Controls.Add(Me.lbl_CountryName)
        Me.GroupBox1.Controls.Add(Me.lbl_ZipCode)
        Me.GroupBox1.Controls.Add(Me.txtZipCode)
        Me.GroupBox1.Controls.Add(Me.lbl_ZDeliveryValue)
        Me.GroupBox1.Controls.Add(Me.lbl_Region)
        Me.GroupBox1.Controls.Add(Me.Cmd_Region)
        Me.GroupBox1.Controls.Add(Me.Cmd_City)
        Me.GroupBox1.Controls.Add(Me.lblValueInCurrence)
        Me.GroupBox1.Controls.Add(Me.lbl_EndContract)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Btn_CustGift)
        Me.GroupBox1.Controls.Add(Me.CB_CustClientIdentifier)
        Me.GroupBox1.Controls.Add(Me.txt_D_No)
        Me.GroupBox1.Controls.Add(Me.lbl_CustRegisterDate)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.txtCustPhone)
        Me.GroupBox1.Controls.Add(Me.txt_CustAddress1)
        Me.GroupBox1.Controls.Add(Me.txtCustNo)
        Me.GroupBox1.Controls.Add(Me.txt_CustName)
        Me.GroupBox1.Controls.Add(Me.txt_city)
        Me.GroupBox1.Controls.Add(Me.ToolStrip2)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_CustCard
        '
        Me.lbl_CustCard.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_CustCard, "lbl_CustCard")
        Me.lbl_CustCard.Name = "lbl_CustCard"
        '
        'tbPointCardAsVisaNumber
        '
        Me.tbPointCardAsVisaNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.tbPointCardAsVisaNumber, "tbPointCardAsVisaNumber")
        Me.tbPointCardAsVisaNumber.Name = "tbPointCardAsVisaNumber"
        Me.tbPointCardAsVisaNumber.ReadOnly = True
        '
        'lbl_CustName
        '
        Me.lbl_CustName.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_CustName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl_CustName.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_CustName, "lbl_CustName")
        Me.lbl_CustName.Name = "lbl_CustName"
        '
        'lbl_CustNote
        '
        Me.lbl_CustNote.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_CustNote.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl_CustNote.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_CustNote, "lbl_CustNote")
        Me.lbl_CustNote.Name = "lbl_CustNote"
        '
        'lbl_City
        '
        Me.lbl_City.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_City.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl_City.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_City, "lbl_City")
        Me.lbl_City.Name = "lbl_City"
        '
        'lbl_Address2
        '
        Me.lbl_Address2.BackColor = System.Drawing.Color.White
        Me.lbl_Address2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl_Address2.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_Address2, "lbl_Address2")
        Me.lbl_Address2.Name = "lbl_Address2"
        '
        'lbl_CustAddress
        '
        Me.lbl_CustAddress.BackColor = System.Drawing.Color.White
        Me.lbl_CustAddress.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl_CustAddress.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_CustAddress, "lbl_CustAddress")
        Me.lbl_CustAddress.Name = "lbl_CustAddress"
        '
        'lbl_CustPhonNo
        '
        Me.lbl_CustPhonNo.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_CustPhonNo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbl_CustPhonNo.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_CustPhonNo, "lbl_CustPhonNo")
        Me.lbl_CustPhonNo.Name = "lbl_CustPhonNo"
        '
        'PanalMenue
        '
        Me.PanalMenue.Controls.Add(Me.Button17)
        Me.PanalMenue.Controls.Add(Me.btn_IdentfyCustomer)
        Me.PanalMenue.Controls.Add(Me.btn_LockUnock)
        Me.PanalMenue.Controls.Add(Me.Button13)
        Me.PanalMenue.Controls.Add(Me.btn_Credit)
        Me.PanalMenue.Controls.Add(Me.Button3)
        Me.PanalMenue.Controls.Add(Me.btn_CustomerNew)
        resources.ApplyResources(Me.PanalMenue, "PanalMenue")
        Me.PanalMenue.Name = "PanalMenue"
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.Button17, "Button17")
        Me.Button17.ForeColor = System.Drawing.SystemColors.Control
        Me.Button17.Name = "Button17"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'btn_IdentfyCustomer
        '
        Me.btn_IdentfyCustomer.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.btn_IdentfyCustomer, "btn_IdentfyCustomer")
        Me.btn_IdentfyCustomer.ForeColor = System.Drawing.SystemColors.Control
        Me.btn_IdentfyCustomer.Name = "btn_IdentfyCustomer"
        Me.btn_IdentfyCustomer.UseVisualStyleBackColor = False
        '
        'btn_LockUnock
        '
        Me.btn_LockUnock.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.btn_LockUnock, "btn_LockUnock")
        Me.btn_LockUnock.ForeColor = System.Drawing.SystemColors.Control
        Me.btn_LockUnock.Name = "btn_LockUnock"
        Me.btn_LockUnock.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.Button13, "Button13")
        Me.Button13.ForeColor = System.Drawing.SystemColors.Control
        Me.Button13.Name = "Button13"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'btn_Credit
        '
        Me.btn_Credit.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.btn_Credit, "btn_Credit")
        Me.btn_Credit.ForeColor = System.Drawing.SystemColors.Control
        Me.btn_Credit.Name = "btn_Credit"
        Me.btn_Credit.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.ForeColor = System.Drawing.SystemColors.Control
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'btn_CustomerNew
        '
        Me.btn_CustomerNew.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.btn_CustomerNew, "btn_CustomerNew")
        Me.btn_CustomerNew.ForeColor = System.Drawing.SystemColors.Control
        Me.btn_CustomerNew.Name = "btn_CustomerNew"
        Me.btn_CustomerNew.UseVisualStyleBackColor = False
        '
        'btn_Main
        '
        Me.btn_Main.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.btn_Main, "btn_Main")
        Me.btn_Main.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn_Main.Name = "btn_Main"
        Me.btn_Main.UseVisualStyleBackColor = False
        '
        'btn_PlaceOrder
        '
        Me.btn_PlaceOrder.BackColor = System.Drawing.Color.White
        Me.btn_PlaceOrder.BackgroundImage = Global.QuaneTec.My.Resources.Resources.Success
        resources.ApplyResources(Me.btn_PlaceOrder, "btn_PlaceOrder")
        Me.btn_PlaceOrder.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn_PlaceOrder.Name = "btn_PlaceOrder"
        Me.btn_PlaceOrder.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button12.Name = "Button12"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button9.Name = "Button9"
        Me.Button9.Tag = "State"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button11.Name = "Button11"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.ActiveCaption
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txt_subDivision
        '
        Me.txt_subDivision.BackColor = System.Drawing.SystemColors.Window
        Me.txt_subDivision.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_subDivision, "txt_subDivision")
        Me.txt_subDivision.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_subDivision.Name = "txt_subDivision"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'btn_DeliveryInst
        '
        Me.btn_DeliveryInst.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.btn_DeliveryInst, "btn_DeliveryInst")
        Me.btn_DeliveryInst.Name = "btn_DeliveryInst"
        Me.btn_DeliveryInst.UseVisualStyleBackColor = False
        '
        'txt_CustAddress2
        '
        Me.txt_CustAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CustAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_CustAddress2, "txt_CustAddress2")
        Me.txt_CustAddress2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_CustAddress2.Name = "txt_CustAddress2"
        '
        'cmbCountry
        '
        Me.cmbCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCountry.FormattingEnabled = True
        resources.ApplyResources(Me.cmbCountry, "cmbCountry")
        Me.cmbCountry.Name = "cmbCountry"
        '
        'lbl_CountryName
        '
        resources.ApplyResources(Me.lbl_CountryName, "lbl_CountryName")
        Me.lbl_CountryName.ForeColor = System.Drawing.Color.Black
        Me.lbl_CountryName.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        Me.lbl_CountryName.Name = "lbl_CountryName"
        '
        'lbl_ZipCode
        '
        Me.lbl_ZipCode.ForeColor = System.Drawing.Color.Black
        Me.lbl_ZipCode.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_ZipCode, "lbl_ZipCode")
        Me.lbl_ZipCode.Name = "lbl_ZipCode"
        '
        'txtZipCode
        '
        Me.txtZipCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZipCode, "txtZipCode")
        Me.txtZipCode.Name = "txtZipCode"
        '
        'lbl_ZDeliveryValue
        '
        resources.ApplyResources(Me.lbl_ZDeliveryValue, "lbl_ZDeliveryValue")
        Me.lbl_ZDeliveryValue.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        Me.lbl_ZDeliveryValue.Name = "lbl_ZDeliveryValue"
        '
        'lbl_Region
        '
        Me.lbl_Region.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_Region, "lbl_Region")
        Me.lbl_Region.Name = "lbl_Region"
        Me.lbl_Region.TabStop = True
        '
        'Cmd_Region
        '
        Me.Cmd_Region.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Cmd_Region, "Cmd_Region")
        Me.Cmd_Region.FormattingEnabled = True
        Me.Cmd_Region.Name = "Cmd_Region"
        '
        'Cmd_City
        '
        Me.Cmd_City.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmd_City.FormattingEnabled = True
        resources.ApplyResources(Me.Cmd_City, "Cmd_City")
        Me.Cmd_City.Name = "Cmd_City"
        '
        'lblValueInCurrence
        '
        resources.ApplyResources(Me.lblValueInCurrence, "lblValueInCurrence")
        Me.lblValueInCurrence.Name = "lblValueInCurrence"
        '
        'lbl_EndContract
        '
        Me.lbl_EndContract.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_EndContract, "lbl_EndContract")
        Me.lbl_EndContract.Name = "lbl_EndContract"
        '
        'Label23
        '
        Me.Label23.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Btn_CustGift
        '
        Me.Btn_CustGift.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.Btn_CustGift, "Btn_CustGift")
        Me.Btn_CustGift.Name = "Btn_CustGift"
        Me.Btn_CustGift.UseVisualStyleBackColor = True
        '
        'CB_CustClientIdentifier
        '
        Me.CB_CustClientIdentifier.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.CB_CustClientIdentifier, "CB_CustClientIdentifier")
        Me.CB_CustClientIdentifier.Name = "CB_CustClientIdentifier"
        Me.CB_CustClientIdentifier.UseVisualStyleBackColor = True
        '
        'txt_D_No
        '
        Me.txt_D_No.BackColor = System.Drawing.Color.White
        Me.txt_D_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_D_No, "txt_D_No")
        Me.txt_D_No.Name = "txt_D_No"
        Me.txt_D_No.ReadOnly = True
        '
        'lbl_CustRegisterDate
        '
        Me.lbl_CustRegisterDate.BackColor = System.Drawing.SystemColors.Window
        Me.lbl_CustRegisterDate.ImageKey = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        resources.ApplyResources(Me.lbl_CustRegisterDate, "lbl_CustRegisterDate")
        Me.lbl_CustRegisterDate.Name = "lbl_CustRegisterDate"
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        '
        'txtCustPhone
        '
        Me.txtCustPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustPhone, "txtCustPhone")
        Me.txtCustPhone.Name = "txtCustPhone"
        '
        'txt_CustAddress1
        '
        Me.txt_CustAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_CustAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_CustAddress1, "txt_CustAddress1")
        Me.txt_CustAddress1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_CustAddress1.Name = "txt_CustAddress1"
        '
        'txtCustNo
        '
        Me.txtCustNo.BackColor = System.Drawing.Color.White
        Me.txtCustNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustNo, "txtCustNo")
        Me.txtCustNo.Name = "txtCustNo"
        Me.txtCustNo.ReadOnly = True
        Me.txtCustNo.TabStop = False
        '
        'txt_CustName
        '
        Me.txt_CustName.BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.txt_CustName, "txt_CustName")
        Me.txt_CustName.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_CustName.Name = "txt_CustName"
        '
        'txt_city
        '
        Me.txt_city.BackColor = System.Drawing.SystemColors.Window
        Me.txt_city.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_city, "txt_city")
        Me.txt_city.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_city.Name = "txt_city"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator9, Me.btn_StripUpdate, Me.ToolStripSeparator10, Me.btnDelete, Me.ToolStripSeparator11, Me.btn_StripSave, Me.ToolStripSeparator14, Me.btn_StripRefresh, Me.ToolStripSeparator16, Me.btn_StripExit, Me.ToolStripButton1})
        resources.ApplyResources(Me.ToolStrip2, "ToolStrip2")
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.TabStop = True
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Tag = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        Me.btn_StripUpdate.Tag = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        Me.btn_StripSave.Tag = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        Me.btn_StripRefresh.Tag = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        Me.btn_StripExit.Tag = Global.QuaneTec.My.Resources.ArResources.PrintByCat
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Name = "ToolStripButton1"
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "PlaceOrder.png")
        '
        'Frm_customerWithKeyBoard
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = False
        Me.Controls.Add(Me.miniToolStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_customerWithKeyBoard"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanalMenue.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents miniToolStrip As ToolStrip
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cmbCountry As ComboBox
    Friend WithEvents lbl_CountryName As Label
    Friend WithEvents lbl_ZipCode As Label
    Friend WithEvents txtZipCode As TextBox
    Friend WithEvents lbl_ZDeliveryValue As Label
    Friend WithEvents lbl_Region As LinkLabel
    Friend WithEvents Cmd_Region As ComboBox
    Friend WithEvents Cmd_City As ComboBox
    Friend WithEvents lbl_City As Label
    Friend WithEvents lblValueInCurrence As Label
    Friend WithEvents lbl_EndContract As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Btn_CustGift As Button
    Friend WithEvents CB_CustClientIdentifier As CheckBox
    Friend WithEvents txt_D_No As TextBox
    Friend WithEvents lbl_CustRegisterDate As Label
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents btnDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents lbl_CustAddress As Label
    Public WithEvents txtCustPhone As TextBox
    Friend WithEvents lbl_CustPhonNo As Label
    Friend WithEvents txt_CustAddress1 As TextBox
    Friend WithEvents txt_CustName As TextBox
    Friend WithEvents lbl_CustName As Label
    Friend WithEvents txtCustNo As TextBox
    Friend WithEvents btn_DeliveryInst As Button
    Friend WithEvents lbl_Address2 As Label
    Friend WithEvents txt_CustAddress2 As TextBox
    Friend WithEvents txt_city As TextBox
    Friend WithEvents txt_subDivision As TextBox
    Friend WithEvents Button4 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents btn_PlaceOrder As Button
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents btn_Main As Button
    Friend WithEvents PanalMenue As Panel
    Friend WithEvents Button17 As Button
    Friend WithEvents btn_IdentfyCustomer As Button
    Friend WithEvents btn_LockUnock As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents btn_Credit As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents btn_CustomerNew As Button
    Friend WithEvents lbl_CustNote As Label
    Friend WithEvents lbl_CustCard As Label
    Public WithEvents tbPointCardAsVisaNumber As TextBox
End Class
