<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_EditPrice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_EditPrice))
        Me.ll_SubCat = New System.Windows.Forms.LinkLabel()
        Me.ll_MainCat = New System.Windows.Forms.LinkLabel()
        Me.ComMain = New System.Windows.Forms.ComboBox()
        Me.cmbSubCatName = New System.Windows.Forms.ComboBox()
        Me.RB_PriceSale = New System.Windows.Forms.RadioButton()
        Me.RB_PriceOffer = New System.Windows.Forms.RadioButton()
        Me.RB_PriceWhole = New System.Windows.Forms.RadioButton()
        Me.txtprice = New System.Windows.Forms.TextBox()
        Me.lbl_BenPerc = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_UpdatePrice = New System.Windows.Forms.Label()
        Me.lbl_Save = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbl_TypePrice = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'll_SubCat
        '
        resources.ApplyResources(Me.ll_SubCat, "ll_SubCat")
        Me.ll_SubCat.LinkColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ll_SubCat.Name = "ll_SubCat"
        '
        'll_MainCat
        '
        resources.ApplyResources(Me.ll_MainCat, "ll_MainCat")
        Me.ll_MainCat.LinkColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ll_MainCat.Name = "ll_MainCat"
        '
        'ComMain
        '
        resources.ApplyResources(Me.ComMain, "ComMain")
        Me.ComMain.FormattingEnabled = True
        Me.ComMain.Name = "ComMain"
        '
        'cmbSubCatName
        '
        resources.ApplyResources(Me.cmbSubCatName, "cmbSubCatName")
        Me.cmbSubCatName.FormattingEnabled = True
        Me.cmbSubCatName.Name = "cmbSubCatName"
        '
        'RB_PriceSale
        '
        resources.ApplyResources(Me.RB_PriceSale, "RB_PriceSale")
        Me.RB_PriceSale.Name = "RB_PriceSale"
        Me.RB_PriceSale.TabStop = True
        Me.RB_PriceSale.UseVisualStyleBackColor = True
        '
        'RB_PriceOffer
        '
        resources.ApplyResources(Me.RB_PriceOffer, "RB_PriceOffer")
        Me.RB_PriceOffer.Name = "RB_PriceOffer"
        Me.RB_PriceOffer.TabStop = True
        Me.RB_PriceOffer.UseVisualStyleBackColor = True
        '
        'RB_PriceWhole
        '
        resources.ApplyResources(Me.RB_PriceWhole, "RB_PriceWhole")
        Me.RB_PriceWhole.Name = "RB_PriceWhole"
        Me.RB_PriceWhole.TabStop = True
        Me.RB_PriceWhole.UseVisualStyleBackColor = True
        '
        'txtprice
        '
        resources.ApplyResources(Me.txtprice, "txtprice")
        Me.txtprice.Name = "txtprice"
        '
        'lbl_BenPerc
        '
        resources.ApplyResources(Me.lbl_BenPerc, "lbl_BenPerc")
        Me.lbl_BenPerc.Name = "lbl_BenPerc"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lbl_UpdatePrice
        '
        resources.ApplyResources(Me.lbl_UpdatePrice, "lbl_UpdatePrice")
        Me.lbl_UpdatePrice.Name = "lbl_UpdatePrice"
        '
        'lbl_Save
        '
        resources.ApplyResources(Me.lbl_Save, "lbl_Save")
        Me.lbl_Save.Name = "lbl_Save"
        Me.lbl_Save.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RB_PriceSale)
        Me.GroupBox2.Controls.Add(Me.RB_PriceWhole)
        Me.GroupBox2.Controls.Add(Me.RB_PriceOffer)
        Me.GroupBox2.Controls.Add(Me.ComMain)
        Me.GroupBox2.Controls.Add(Me.lbl_Save)
        Me.GroupBox2.Controls.Add(Me.cmbSubCatName)
        Me.GroupBox2.Controls.Add(Me.lbl_UpdatePrice)
        Me.GroupBox2.Controls.Add(Me.ll_MainCat)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.ll_SubCat)
        Me.GroupBox2.Controls.Add(Me.lbl_TypePrice)
        Me.GroupBox2.Controls.Add(Me.lbl_BenPerc)
        Me.GroupBox2.Controls.Add(Me.txtprice)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'lbl_TypePrice
        '
        resources.ApplyResources(Me.lbl_TypePrice, "lbl_TypePrice")
        Me.lbl_TypePrice.Name = "lbl_TypePrice"
        '
        'Frm_EditPrice
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "Frm_EditPrice"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ll_SubCat As LinkLabel
    Friend WithEvents ll_MainCat As LinkLabel
    Friend WithEvents ComMain As ComboBox
    Friend WithEvents cmbSubCatName As ComboBox
    Friend WithEvents RB_PriceSale As RadioButton
    Friend WithEvents RB_PriceOffer As RadioButton
    Friend WithEvents RB_PriceWhole As RadioButton
    Friend WithEvents txtprice As TextBox
    Friend WithEvents lbl_BenPerc As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_UpdatePrice As Label
    Friend WithEvents lbl_Save As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lbl_TypePrice As Label
End Class
