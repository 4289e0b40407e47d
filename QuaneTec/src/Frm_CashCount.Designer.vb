<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CashCount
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CashCount))
        Me.lbl_Backast = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_d100 = New System.Windows.Forms.Label()
        Me.lbl_d50 = New System.Windows.Forms.Label()
        Me.lbl_d20 = New System.Windows.Forms.Label()
        Me.lbl_d10 = New System.Windows.Forms.Label()
        Me.lbl_d5 = New System.Windows.Forms.Label()
        Me.lbl_coins = New System.Windows.Forms.Label()
        Me.lbl_c50 = New System.Windows.Forms.Label()
        Me.lbl_c25 = New System.Windows.Forms.Label()
        Me.lbl_c10 = New System.Windows.Forms.Label()
        Me.lbl_5c = New System.Windows.Forms.Label()
        Me.lbl_c1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt100d = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt50d = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt20d = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txt10d = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txt5d = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txt1d = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txt50c = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txt25c = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt10c = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txt5c = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txt1c = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblline = New System.Windows.Forms.Label()
        Me.lblT100d = New System.Windows.Forms.Label()
        Me.lblT50d = New System.Windows.Forms.Label()
        Me.lblT20d = New System.Windows.Forms.Label()
        Me.lblT5d = New System.Windows.Forms.Label()
        Me.lblT1d = New System.Windows.Forms.Label()
        Me.lblT50c = New System.Windows.Forms.Label()
        Me.lblT25c = New System.Windows.Forms.Label()
        Me.lblT10c = New System.Windows.Forms.Label()
        Me.lblT5c = New System.Windows.Forms.Label()
        Me.lblT1c = New System.Windows.Forms.Label()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.lbl_total = New System.Windows.Forms.Label()
        Me.lblTotlAmount = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lbl_d1 = New System.Windows.Forms.Label()
        Me.lblT10d = New System.Windows.Forms.Label()
        Me.chk_Active100 = New System.Windows.Forms.CheckBox()
        Me.chk_Active50d = New System.Windows.Forms.CheckBox()
        Me.chk_Active20d = New System.Windows.Forms.CheckBox()
        Me.chk_Active5d = New System.Windows.Forms.CheckBox()
        Me.chk_Active10d = New System.Windows.Forms.CheckBox()
        Me.chk_Active1d = New System.Windows.Forms.CheckBox()
        Me.chk_Active50c = New System.Windows.Forms.CheckBox()
        Me.chk_Active25c = New System.Windows.Forms.CheckBox()
        Me.chk_Active10c = New System.Windows.Forms.CheckBox()
        Me.chk_Active5c = New System.Windows.Forms.CheckBox()
        Me.chk_Active1c = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lbl_Backast
        '
        Me.lbl_Backast.AutoSize = True
        Me.lbl_Backast.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Backast.Location = New System.Drawing.Point(3, 4)
        Me.lbl_Backast.Name = "lbl_Backast"
        Me.lbl_Backast.Size = New System.Drawing.Size(67, 20)
        Me.lbl_Backast.TabIndex = 10000
        Me.lbl_Backast.Text = "Backats"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(69, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(346, 23)
        Me.Label1.TabIndex = 10002223
        Me.Label1.Text = "----------------------------------------------------------------------------------------------------------------------------"
        '
        'lbl_d100
        '
        Me.lbl_d100.AutoSize = True
        Me.lbl_d100.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_d100.Location = New System.Drawing.Point(113, 36)
        Me.lbl_d100.Name = "lbl_d100"
        Me.lbl_d100.Size = New System.Drawing.Size(32, 18)
        Me.lbl_d100.TabIndex = 23698
        Me.lbl_d100.Tag = "100"
        Me.lbl_d100.Text = "100"
        '
        'lbl_d50
        '
        Me.lbl_d50.AutoSize = True
        Me.lbl_d50.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_d50.Location = New System.Drawing.Point(113, 68)
        Me.lbl_d50.Name = "lbl_d50"
        Me.lbl_d50.Size = New System.Drawing.Size(28, 18)
        Me.lbl_d50.TabIndex = 3478888
        Me.lbl_d50.Tag = "50"
        Me.lbl_d50.Text = " 50"
        '
        'lbl_d20
        '
        Me.lbl_d20.AutoSize = True
        Me.lbl_d20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_d20.Location = New System.Drawing.Point(113, 100)
        Me.lbl_d20.Name = "lbl_d20"
        Me.lbl_d20.Size = New System.Drawing.Size(28, 18)
        Me.lbl_d20.TabIndex = 496662
        Me.lbl_d20.Tag = "20"
        Me.lbl_d20.Text = " 20"
        '
        'lbl_d10
        '
        Me.lbl_d10.AutoSize = True
        Me.lbl_d10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_d10.Location = New System.Drawing.Point(116, 132)
        Me.lbl_d10.Name = "lbl_d10"
        Me.lbl_d10.Size = New System.Drawing.Size(24, 18)
        Me.lbl_d10.TabIndex = 5522114
        Me.lbl_d10.Tag = "10"
        Me.lbl_d10.Text = "10"
        '
        'lbl_d5
        '
        Me.lbl_d5.AutoSize = True
        Me.lbl_d5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_d5.Location = New System.Drawing.Point(116, 164)
        Me.lbl_d5.Name = "lbl_d5"
        Me.lbl_d5.Size = New System.Drawing.Size(16, 18)
        Me.lbl_d5.TabIndex = 6122555
        Me.lbl_d5.Tag = "5"
        Me.lbl_d5.Text = "5"
        '
        'lbl_coins
        '
        Me.lbl_coins.AutoSize = True
        Me.lbl_coins.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_coins.Location = New System.Drawing.Point(-1, 236)
        Me.lbl_coins.Name = "lbl_coins"
        Me.lbl_coins.Size = New System.Drawing.Size(49, 20)
        Me.lbl_coins.TabIndex = 801122
        Me.lbl_coins.Text = "Coins"
        '
        'lbl_c50
        '
        Me.lbl_c50.AutoSize = True
        Me.lbl_c50.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_c50.Location = New System.Drawing.Point(114, 275)
        Me.lbl_c50.Name = "lbl_c50"
        Me.lbl_c50.Size = New System.Drawing.Size(32, 18)
        Me.lbl_c50.TabIndex = 101444
        Me.lbl_c50.Tag = "0.5"
        Me.lbl_c50.Text = "50c"
        '
        'lbl_c25
        '
        Me.lbl_c25.AutoSize = True
        Me.lbl_c25.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_c25.Location = New System.Drawing.Point(114, 309)
        Me.lbl_c25.Name = "lbl_c25"
        Me.lbl_c25.Size = New System.Drawing.Size(32, 18)
        Me.lbl_c25.TabIndex = 11998
        Me.lbl_c25.Tag = "0.25"
        Me.lbl_c25.Text = "25c"
        '
        'lbl_c10
        '
        Me.lbl_c10.AutoSize = True
        Me.lbl_c10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_c10.Location = New System.Drawing.Point(114, 345)
        Me.lbl_c10.Name = "lbl_c10"
        Me.lbl_c10.Size = New System.Drawing.Size(32, 18)
        Me.lbl_c10.TabIndex = 12144
        Me.lbl_c10.Tag = "0.1"
        Me.lbl_c10.Text = "10c"
        '
        'lbl_5c
        '
        Me.lbl_5c.AutoSize = True
        Me.lbl_5c.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_5c.Location = New System.Drawing.Point(116, 375)
        Me.lbl_5c.Name = "lbl_5c"
        Me.lbl_5c.Size = New System.Drawing.Size(24, 18)
        Me.lbl_5c.TabIndex = 131444
        Me.lbl_5c.Tag = "0.5"
        Me.lbl_5c.Text = "5c"
        '
        'lbl_c1
        '
        Me.lbl_c1.AutoSize = True
        Me.lbl_c1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_c1.Location = New System.Drawing.Point(116, 407)
        Me.lbl_c1.Name = "lbl_c1"
        Me.lbl_c1.Size = New System.Drawing.Size(24, 18)
        Me.lbl_c1.TabIndex = 142478
        Me.lbl_c1.Tag = "0.1"
        Me.lbl_c1.Text = "1c"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(174, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 15144
        Me.Label15.Text = "="
        '
        'txt100d
        '
        Me.txt100d.Location = New System.Drawing.Point(193, 36)
        Me.txt100d.Name = "txt100d"
        Me.txt100d.Size = New System.Drawing.Size(59, 20)
        Me.txt100d.TabIndex = 0
        Me.txt100d.Tag = "100"
        Me.txt100d.Text = "   ______0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(267, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 17258
        Me.Label16.Text = "="
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(267, 70)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 20369
        Me.Label17.Text = "="
        '
        'txt50d
        '
        Me.txt50d.Location = New System.Drawing.Point(193, 66)
        Me.txt50d.Name = "txt50d"
        Me.txt50d.Size = New System.Drawing.Size(59, 20)
        Me.txt50d.TabIndex = 1
        Me.txt50d.Tag = "50"
        Me.txt50d.Text = "   ______0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(174, 69)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 13)
        Me.Label18.TabIndex = 181225
        Me.Label18.Text = "="
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(267, 105)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(13, 13)
        Me.Label19.TabIndex = 23148
        Me.Label19.Text = "="
        '
        'txt20d
        '
        Me.txt20d.Location = New System.Drawing.Point(193, 101)
        Me.txt20d.Name = "txt20d"
        Me.txt20d.Size = New System.Drawing.Size(59, 20)
        Me.txt20d.TabIndex = 2
        Me.txt20d.Tag = "20"
        Me.txt20d.Text = "   ______0"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(174, 104)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(13, 13)
        Me.Label20.TabIndex = 21244
        Me.Label20.Text = "="
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(267, 137)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(13, 13)
        Me.Label21.TabIndex = 26369
        Me.Label21.Text = "="
        '
        'txt10d
        '
        Me.txt10d.Location = New System.Drawing.Point(193, 133)
        Me.txt10d.Name = "txt10d"
        Me.txt10d.Size = New System.Drawing.Size(59, 20)
        Me.txt10d.TabIndex = 3
        Me.txt10d.Tag = "10"
        Me.txt10d.Text = "   ______0"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(174, 136)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(13, 13)
        Me.Label22.TabIndex = 24147
        Me.Label22.Text = "="
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(267, 169)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(13, 13)
        Me.Label23.TabIndex = 29147
        Me.Label23.Text = "="
        '
        'txt5d
        '
        Me.txt5d.Location = New System.Drawing.Point(193, 165)
        Me.txt5d.Name = "txt5d"
        Me.txt5d.Size = New System.Drawing.Size(59, 20)
        Me.txt5d.TabIndex = 4
        Me.txt5d.Tag = "5"
        Me.txt5d.Text = "   ______0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(174, 168)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(13, 13)
        Me.Label24.TabIndex = 27147
        Me.Label24.Text = "="
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(267, 200)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(13, 13)
        Me.Label25.TabIndex = 3215
        Me.Label25.Text = "="
        '
        'txt1d
        '
        Me.txt1d.Location = New System.Drawing.Point(193, 196)
        Me.txt1d.Name = "txt1d"
        Me.txt1d.Size = New System.Drawing.Size(59, 20)
        Me.txt1d.TabIndex = 5
        Me.txt1d.Tag = "1"
        Me.txt1d.Text = "   ______0"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(174, 199)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(13, 13)
        Me.Label26.TabIndex = 30147
        Me.Label26.Text = "="
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(268, 278)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(13, 13)
        Me.Label27.TabIndex = 351453
        Me.Label27.Text = "="
        '
        'txt50c
        '
        Me.txt50c.Location = New System.Drawing.Point(194, 274)
        Me.txt50c.Name = "txt50c"
        Me.txt50c.Size = New System.Drawing.Size(59, 20)
        Me.txt50c.TabIndex = 6
        Me.txt50c.Tag = "0.5"
        Me.txt50c.Text = "   ______0"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(175, 277)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(13, 13)
        Me.Label28.TabIndex = 33366
        Me.Label28.Text = "="
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(268, 309)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(13, 13)
        Me.Label29.TabIndex = 38896
        Me.Label29.Text = "="
        '
        'txt25c
        '
        Me.txt25c.Location = New System.Drawing.Point(194, 305)
        Me.txt25c.Name = "txt25c"
        Me.txt25c.Size = New System.Drawing.Size(59, 20)
        Me.txt25c.TabIndex = 7
        Me.txt25c.Tag = "0.25"
        Me.txt25c.Text = "   ______0"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(175, 308)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(13, 13)
        Me.Label30.TabIndex = 36255
        Me.Label30.Text = "="
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(268, 340)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(13, 13)
        Me.Label31.TabIndex = 41147
        Me.Label31.Text = "="
        '
        'txt10c
        '
        Me.txt10c.Location = New System.Drawing.Point(194, 336)
        Me.txt10c.Name = "txt10c"
        Me.txt10c.Size = New System.Drawing.Size(59, 20)
        Me.txt10c.TabIndex = 8
        Me.txt10c.Tag = "0.10"
        Me.txt10c.Text = "   ______0"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(175, 339)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(13, 13)
        Me.Label32.TabIndex = 3914
        Me.Label32.Text = "="
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(268, 370)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(13, 13)
        Me.Label33.TabIndex = 4436
        Me.Label33.Text = "="
        '
        'txt5c
        '
        Me.txt5c.Location = New System.Drawing.Point(194, 366)
        Me.txt5c.Name = "txt5c"
        Me.txt5c.Size = New System.Drawing.Size(59, 20)
        Me.txt5c.TabIndex = 9
        Me.txt5c.Tag = "0.05"
        Me.txt5c.Text = "   ______0"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(175, 369)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 13)
        Me.Label34.TabIndex = 4214
        Me.Label34.Text = "="
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(268, 404)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(13, 13)
        Me.Label35.TabIndex = 47965
        Me.Label35.Text = "="
        '
        'txt1c
        '
        Me.txt1c.Location = New System.Drawing.Point(194, 400)
        Me.txt1c.Name = "txt1c"
        Me.txt1c.Size = New System.Drawing.Size(59, 20)
        Me.txt1c.TabIndex = 10
        Me.txt1c.Tag = "0.01"
        Me.txt1c.Text = "   ______0"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(175, 403)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(13, 13)
        Me.Label36.TabIndex = 45587
        Me.Label36.Text = "="
        '
        'lblline
        '
        Me.lblline.Location = New System.Drawing.Point(56, 239)
        Me.lblline.Name = "lblline"
        Me.lblline.Size = New System.Drawing.Size(359, 23)
        Me.lblline.TabIndex = 482111
        Me.lblline.Text = "----------------------------------------------------------------------------------------------------------------------------"
        '
        'lblT100d
        '
        Me.lblT100d.AutoSize = True
        Me.lblT100d.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT100d.Location = New System.Drawing.Point(321, 40)
        Me.lblT100d.Name = "lblT100d"
        Me.lblT100d.Size = New System.Drawing.Size(36, 18)
        Me.lblT100d.TabIndex = 49125
        Me.lblT100d.Text = "0.00"
        Me.lblT100d.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT50d
        '
        Me.lblT50d.AutoSize = True
        Me.lblT50d.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT50d.Location = New System.Drawing.Point(321, 70)
        Me.lblT50d.Name = "lblT50d"
        Me.lblT50d.Size = New System.Drawing.Size(40, 18)
        Me.lblT50d.TabIndex = 369
        Me.lblT50d.Text = " 0.00"
        Me.lblT50d.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT20d
        '
        Me.lblT20d.AutoSize = True
        Me.lblT20d.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT20d.Location = New System.Drawing.Point(321, 105)
        Me.lblT20d.Name = "lblT20d"
        Me.lblT20d.Size = New System.Drawing.Size(40, 18)
        Me.lblT20d.TabIndex = 51147
        Me.lblT20d.Text = " 0.00"
        Me.lblT20d.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT5d
        '
        Me.lblT5d.AutoSize = True
        Me.lblT5d.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT5d.Location = New System.Drawing.Point(321, 169)
        Me.lblT5d.Name = "lblT5d"
        Me.lblT5d.Size = New System.Drawing.Size(36, 18)
        Me.lblT5d.TabIndex = 53369
        Me.lblT5d.Text = "0.00"
        Me.lblT5d.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT1d
        '
        Me.lblT1d.AutoSize = True
        Me.lblT1d.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT1d.Location = New System.Drawing.Point(321, 196)
        Me.lblT1d.Name = "lblT1d"
        Me.lblT1d.Size = New System.Drawing.Size(40, 18)
        Me.lblT1d.TabIndex = 54254
        Me.lblT1d.Text = " 0.00"
        Me.lblT1d.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT50c
        '
        Me.lblT50c.AutoSize = True
        Me.lblT50c.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT50c.Location = New System.Drawing.Point(321, 278)
        Me.lblT50c.Name = "lblT50c"
        Me.lblT50c.Size = New System.Drawing.Size(36, 18)
        Me.lblT50c.TabIndex = 55147
        Me.lblT50c.Text = "0.00"
        Me.lblT50c.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT25c
        '
        Me.lblT25c.AutoSize = True
        Me.lblT25c.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT25c.Location = New System.Drawing.Point(321, 309)
        Me.lblT25c.Name = "lblT25c"
        Me.lblT25c.Size = New System.Drawing.Size(36, 18)
        Me.lblT25c.TabIndex = 56123
        Me.lblT25c.Text = "0.00"
        Me.lblT25c.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT10c
        '
        Me.lblT10c.AutoSize = True
        Me.lblT10c.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT10c.Location = New System.Drawing.Point(321, 340)
        Me.lblT10c.Name = "lblT10c"
        Me.lblT10c.Size = New System.Drawing.Size(40, 18)
        Me.lblT10c.TabIndex = 57147
        Me.lblT10c.Text = " 0.00"
        Me.lblT10c.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT5c
        '
        Me.lblT5c.AutoSize = True
        Me.lblT5c.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT5c.Location = New System.Drawing.Point(321, 368)
        Me.lblT5c.Name = "lblT5c"
        Me.lblT5c.Size = New System.Drawing.Size(40, 18)
        Me.lblT5c.TabIndex = 58143
        Me.lblT5c.Text = " 0.00"
        Me.lblT5c.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT1c
        '
        Me.lblT1c.AutoSize = True
        Me.lblT1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT1c.Location = New System.Drawing.Point(321, 404)
        Me.lblT1c.Name = "lblT1c"
        Me.lblT1c.Size = New System.Drawing.Size(36, 18)
        Me.lblT1c.TabIndex = 597853
        Me.lblT1c.Text = "0.00"
        Me.lblT1c.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_clear
        '
        Me.btn_clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_clear.Location = New System.Drawing.Point(28, 439)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(75, 41)
        Me.btn_clear.TabIndex = 60
        Me.btn_clear.Text = "Clear"
        Me.btn_clear.UseVisualStyleBackColor = True
        '
        'lbl_total
        '
        Me.lbl_total.AutoSize = True
        Me.lbl_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_total.Location = New System.Drawing.Point(136, 442)
        Me.lbl_total.Name = "lbl_total"
        Me.lbl_total.Size = New System.Drawing.Size(59, 20)
        Me.lbl_total.TabIndex = 61
        Me.lbl_total.Text = "Total :"
        '
        'lblTotlAmount
        '
        Me.lblTotlAmount.AutoSize = True
        Me.lblTotlAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotlAmount.Location = New System.Drawing.Point(321, 442)
        Me.lblTotlAmount.Name = "lblTotlAmount"
        Me.lblTotlAmount.Size = New System.Drawing.Size(49, 20)
        Me.lblTotlAmount.TabIndex = 62
        Me.lblTotlAmount.Tag = "0"
        Me.lblTotlAmount.Text = " 0.00"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(-8, 483)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(458, 23)
        Me.Label49.TabIndex = 63
        Me.Label49.Text = resources.GetString("Label49.Text")
        '
        'btn_ok
        '
        Me.btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ok.Location = New System.Drawing.Point(161, 499)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(104, 38)
        Me.btn_ok.TabIndex = 11
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(271, 499)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(98, 38)
        Me.Button2.TabIndex = 65
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lbl_d1
        '
        Me.lbl_d1.AutoSize = True
        Me.lbl_d1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_d1.Location = New System.Drawing.Point(111, 196)
        Me.lbl_d1.Name = "lbl_d1"
        Me.lbl_d1.Size = New System.Drawing.Size(20, 18)
        Me.lbl_d1.TabIndex = 724444
        Me.lbl_d1.Tag = "1"
        Me.lbl_d1.Text = " 1"
        '
        'lblT10d
        '
        Me.lblT10d.AutoSize = True
        Me.lblT10d.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT10d.Location = New System.Drawing.Point(321, 135)
        Me.lblT10d.Name = "lblT10d"
        Me.lblT10d.Size = New System.Drawing.Size(40, 18)
        Me.lblT10d.TabIndex = 52254
        Me.lblT10d.Text = " 0.00"
        Me.lblT10d.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_Active100
        '
        Me.chk_Active100.AutoSize = True
        Me.chk_Active100.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active100.Location = New System.Drawing.Point(63, 35)
        Me.chk_Active100.Name = "chk_Active100"
        Me.chk_Active100.Size = New System.Drawing.Size(51, 22)
        Me.chk_Active100.TabIndex = 10002235
        Me.chk_Active100.Text = "100"
        Me.chk_Active100.UseVisualStyleBackColor = True
        Me.chk_Active100.Visible = False
        '
        'chk_Active50d
        '
        Me.chk_Active50d.AutoSize = True
        Me.chk_Active50d.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active50d.Location = New System.Drawing.Point(63, 69)
        Me.chk_Active50d.Name = "chk_Active50d"
        Me.chk_Active50d.Size = New System.Drawing.Size(43, 22)
        Me.chk_Active50d.TabIndex = 10002236
        Me.chk_Active50d.Text = "50"
        Me.chk_Active50d.UseVisualStyleBackColor = True
        Me.chk_Active50d.Visible = False
        '
        'chk_Active20d
        '
        Me.chk_Active20d.AutoSize = True
        Me.chk_Active20d.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active20d.Location = New System.Drawing.Point(63, 99)
        Me.chk_Active20d.Name = "chk_Active20d"
        Me.chk_Active20d.Size = New System.Drawing.Size(43, 22)
        Me.chk_Active20d.TabIndex = 10002237
        Me.chk_Active20d.Text = "20"
        Me.chk_Active20d.UseVisualStyleBackColor = True
        Me.chk_Active20d.Visible = False
        '
        'chk_Active5d
        '
        Me.chk_Active5d.AutoSize = True
        Me.chk_Active5d.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active5d.Location = New System.Drawing.Point(63, 164)
        Me.chk_Active5d.Name = "chk_Active5d"
        Me.chk_Active5d.Size = New System.Drawing.Size(35, 22)
        Me.chk_Active5d.TabIndex = 10002238
        Me.chk_Active5d.Text = "5"
        Me.chk_Active5d.UseVisualStyleBackColor = True
        Me.chk_Active5d.Visible = False
        '
        'chk_Active10d
        '
        Me.chk_Active10d.AutoSize = True
        Me.chk_Active10d.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active10d.Location = New System.Drawing.Point(63, 131)
        Me.chk_Active10d.Name = "chk_Active10d"
        Me.chk_Active10d.Size = New System.Drawing.Size(43, 22)
        Me.chk_Active10d.TabIndex = 10002239
        Me.chk_Active10d.Text = "10"
        Me.chk_Active10d.UseVisualStyleBackColor = True
        Me.chk_Active10d.Visible = False
        '
        'chk_Active1d
        '
        Me.chk_Active1d.AutoSize = True
        Me.chk_Active1d.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active1d.Location = New System.Drawing.Point(63, 194)
        Me.chk_Active1d.Name = "chk_Active1d"
        Me.chk_Active1d.Size = New System.Drawing.Size(35, 22)
        Me.chk_Active1d.TabIndex = 10002240
        Me.chk_Active1d.Text = "1"
        Me.chk_Active1d.UseVisualStyleBackColor = True
        Me.chk_Active1d.Visible = False
        '
        'chk_Active50c
        '
        Me.chk_Active50c.AutoSize = True
        Me.chk_Active50c.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active50c.Location = New System.Drawing.Point(65, 274)
        Me.chk_Active50c.Name = "chk_Active50c"
        Me.chk_Active50c.Size = New System.Drawing.Size(43, 22)
        Me.chk_Active50c.TabIndex = 10002241
        Me.chk_Active50c.Text = "50"
        Me.chk_Active50c.UseVisualStyleBackColor = True
        Me.chk_Active50c.Visible = False
        '
        'chk_Active25c
        '
        Me.chk_Active25c.AutoSize = True
        Me.chk_Active25c.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active25c.Location = New System.Drawing.Point(65, 309)
        Me.chk_Active25c.Name = "chk_Active25c"
        Me.chk_Active25c.Size = New System.Drawing.Size(43, 22)
        Me.chk_Active25c.TabIndex = 10002242
        Me.chk_Active25c.Text = "25"
        Me.chk_Active25c.UseVisualStyleBackColor = True
        Me.chk_Active25c.Visible = False
        '
        'chk_Active10c
        '
        Me.chk_Active10c.AutoSize = True
        Me.chk_Active10c.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active10c.Location = New System.Drawing.Point(65, 349)
        Me.chk_Active10c.Name = "chk_Active10c"
        Me.chk_Active10c.Size = New System.Drawing.Size(43, 22)
        Me.chk_Active10c.TabIndex = 10002243
        Me.chk_Active10c.Text = "10"
        Me.chk_Active10c.UseVisualStyleBackColor = True
        Me.chk_Active10c.Visible = False
        '
        'chk_Active5c
        '
        Me.chk_Active5c.AutoSize = True
        Me.chk_Active5c.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active5c.Location = New System.Drawing.Point(65, 379)
        Me.chk_Active5c.Name = "chk_Active5c"
        Me.chk_Active5c.Size = New System.Drawing.Size(35, 22)
        Me.chk_Active5c.TabIndex = 10002244
        Me.chk_Active5c.Text = "5"
        Me.chk_Active5c.UseVisualStyleBackColor = True
        Me.chk_Active5c.Visible = False
        '
        'chk_Active1c
        '
        Me.chk_Active1c.AutoSize = True
        Me.chk_Active1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Active1c.Location = New System.Drawing.Point(65, 409)
        Me.chk_Active1c.Name = "chk_Active1c"
        Me.chk_Active1c.Size = New System.Drawing.Size(35, 22)
        Me.chk_Active1c.TabIndex = 10002245
        Me.chk_Active1c.Text = "1"
        Me.chk_Active1c.UseVisualStyleBackColor = True
        Me.chk_Active1c.Visible = False
        '
        'Frm_CashCount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 541)
        Me.Controls.Add(Me.chk_Active1c)
        Me.Controls.Add(Me.chk_Active5c)
        Me.Controls.Add(Me.chk_Active10c)
        Me.Controls.Add(Me.chk_Active25c)
        Me.Controls.Add(Me.chk_Active50c)
        Me.Controls.Add(Me.chk_Active1d)
        Me.Controls.Add(Me.chk_Active10d)
        Me.Controls.Add(Me.chk_Active5d)
        Me.Controls.Add(Me.chk_Active20d)
        Me.Controls.Add(Me.chk_Active50d)
        Me.Controls.Add(Me.chk_Active100)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.lblTotlAmount)
        Me.Controls.Add(Me.lbl_total)
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.lblT1c)
        Me.Controls.Add(Me.lblT5c)
        Me.Controls.Add(Me.lblT10c)
        Me.Controls.Add(Me.lblT25c)
        Me.Controls.Add(Me.lblT50c)
        Me.Controls.Add(Me.lblT1d)
        Me.Controls.Add(Me.lblT5d)
        Me.Controls.Add(Me.lblT10d)
        Me.Controls.Add(Me.lblT20d)
        Me.Controls.Add(Me.lblT50d)
        Me.Controls.Add(Me.lblT100d)
        Me.Controls.Add(Me.lblline)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.txt1c)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.txt5c)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txt10c)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txt25c)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txt50c)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txt1d)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txt5d)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txt10d)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txt20d)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txt50d)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txt100d)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lbl_c1)
        Me.Controls.Add(Me.lbl_5c)
        Me.Controls.Add(Me.lbl_c10)
        Me.Controls.Add(Me.lbl_c25)
        Me.Controls.Add(Me.lbl_c50)
        Me.Controls.Add(Me.lbl_coins)
        Me.Controls.Add(Me.lbl_d1)
        Me.Controls.Add(Me.lbl_d5)
        Me.Controls.Add(Me.lbl_d10)
        Me.Controls.Add(Me.lbl_d20)
        Me.Controls.Add(Me.lbl_d50)
        Me.Controls.Add(Me.lbl_d100)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Backast)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Frm_CashCount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cash Count"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_Backast As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_d100 As Label
    Friend WithEvents lbl_d50 As Label
    Friend WithEvents lbl_d20 As Label
    Friend WithEvents lbl_d10 As Label
    Friend WithEvents lbl_d5 As Label
    Friend WithEvents lbl_coins As Label
    Friend WithEvents lbl_c50 As Label
    Friend WithEvents lbl_c25 As Label
    Friend WithEvents lbl_c10 As Label
    Friend WithEvents lbl_5c As Label
    Friend WithEvents lbl_c1 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents txt100d As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents txt50d As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txt20d As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents txt10d As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents txt5d As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents txt1d As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents txt50c As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents txt25c As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents txt10c As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents txt5c As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents txt1c As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents lblline As Label
    Friend WithEvents lblT100d As Label
    Friend WithEvents lblT50d As Label
    Friend WithEvents lblT20d As Label
    Friend WithEvents lblT5d As Label
    Friend WithEvents lblT1d As Label
    Friend WithEvents lblT50c As Label
    Friend WithEvents lblT25c As Label
    Friend WithEvents lblT10c As Label
    Friend WithEvents lblT5c As Label
    Friend WithEvents lblT1c As Label
    Friend WithEvents btn_clear As Button
    Friend WithEvents lbl_total As Label
    Friend WithEvents lblTotlAmount As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents btn_ok As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents lbl_d1 As Label
    Friend WithEvents lblT10d As Label
    Friend WithEvents chk_Active100 As CheckBox
    Friend WithEvents chk_Active50d As CheckBox
    Friend WithEvents chk_Active20d As CheckBox
    Friend WithEvents chk_Active5d As CheckBox
    Friend WithEvents chk_Active10d As CheckBox
    Friend WithEvents chk_Active1d As CheckBox
    Friend WithEvents chk_Active50c As CheckBox
    Friend WithEvents chk_Active25c As CheckBox
    Friend WithEvents chk_Active10c As CheckBox
    Friend WithEvents chk_Active5c As CheckBox
    Friend WithEvents chk_Active1c As CheckBox
End Class
