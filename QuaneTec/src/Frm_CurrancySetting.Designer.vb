<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CurrancySetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CurrancySetting))
        Me.TreeCurrency = New System.Windows.Forms.TreeView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_Keyboard1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_Arabic1CurrencyPartName = New System.Windows.Forms.Label()
        Me.lbl_Arabic1199CurrencyPartName = New System.Windows.Forms.Label()
        Me.lbl_Arabic310CurrencyPartName = New System.Windows.Forms.Label()
        Me.lbl_Arabic2CurrencyPartName = New System.Windows.Forms.Label()
        Me.txtPartPrecision = New System.Windows.Forms.TextBox()
        Me.lbl_PartPrecision = New System.Windows.Forms.Label()
        Me.txtArabic1199CurrencyPartName = New System.Windows.Forms.TextBox()
        Me.txtEnglishCurrencyName = New System.Windows.Forms.TextBox()
        Me.txtEnglishPluralCurrencyName = New System.Windows.Forms.TextBox()
        Me.lbl_CurrCollectEnName = New System.Windows.Forms.Label()
        Me.txtEnglishCurrencyPartName = New System.Windows.Forms.TextBox()
        Me.lbl_CurrPortEnName = New System.Windows.Forms.Label()
        Me.txtEnglishPluralCurrencyPartName = New System.Windows.Forms.TextBox()
        Me.lbl_EnglishPluralCurrencyPartName = New System.Windows.Forms.Label()
        Me.txtArabic1CurrencyName = New System.Windows.Forms.TextBox()
        Me.lbl_Arabic1CurrencyName = New System.Windows.Forms.Label()
        Me.txtArabic310CurrencyPartName = New System.Windows.Forms.TextBox()
        Me.txtArabic2CurrencyPartName = New System.Windows.Forms.TextBox()
        Me.txtArabic1CurrencyPartName = New System.Windows.Forms.TextBox()
        Me.txtArabic1199CurrencyName = New System.Windows.Forms.TextBox()
        Me.lbl_Arabic1199CurrencyName = New System.Windows.Forms.Label()
        Me.txtArabic310CurrencyName = New System.Windows.Forms.TextBox()
        Me.lbl_Arabic310CurrencyName = New System.Windows.Forms.Label()
        Me.txtCurrencyCode = New System.Windows.Forms.TextBox()
        Me.lbl_CurrancyNo = New System.Windows.Forms.Label()
        Me.lbl_CurrencyCode = New System.Windows.Forms.Label()
        Me.txtArabic2CurrencyName = New System.Windows.Forms.TextBox()
        Me.lbl_Arabic2CurrencyName = New System.Windows.Forms.Label()
        Me.txtCurrencyID = New System.Windows.Forms.TextBox()
        Me.ll_ExchangeCurrency = New System.Windows.Forms.LinkLabel()
        Me.lbl_EnglishCurrencyName = New System.Windows.Forms.Label()
        Me.lbl_CurrencyCategory = New System.Windows.Forms.LinkLabel()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeCurrency
        '
        resources.ApplyResources(Me.TreeCurrency, "TreeCurrency")
        Me.TreeCurrency.ImageKey = My.Resources.ArResources.PartPrecision
        Me.TreeCurrency.Name = "TreeCurrency"
        Me.TreeCurrency.SelectedImageKey = My.Resources.ArResources.PartPrecision
        Me.TreeCurrency.TabStop = False
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator8, Me.btn_Keyboard1, Me.ToolStripSeparator3, Me.btn_StripExit})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripNew.Name = "btn_StripNew"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'btn_StripUpdate
        '
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btn_StripDelete
        '
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'ToolStripSeparator4
        '
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'btn_StripSave
        '
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripSave.Name = "btn_StripSave"
        '
        'ToolStripSeparator6
        '
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'btn_StripRefresh
        '
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        '
        'ToolStripSeparator8
        '
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'btn_Keyboard1
        '
        resources.ApplyResources(Me.btn_Keyboard1, "btn_Keyboard1")
        Me.btn_Keyboard1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_Keyboard1.Name = "btn_Keyboard1"
        '
        'ToolStripSeparator3
        '
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'btn_StripExit
        '
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'lbl_Arabic1CurrencyPartName
        '
        resources.ApplyResources(Me.lbl_Arabic1CurrencyPartName, "lbl_Arabic1CurrencyPartName")
        Me.lbl_Arabic1CurrencyPartName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_Arabic1CurrencyPartName.Name = "lbl_Arabic1CurrencyPartName"
        '
        'lbl_Arabic1199CurrencyPartName
        '
        resources.ApplyResources(Me.lbl_Arabic1199CurrencyPartName, "lbl_Arabic1199CurrencyPartName")
        Me.lbl_Arabic1199CurrencyPartName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_Arabic1199CurrencyPartName.Name = "lbl_Arabic1199CurrencyPartName"
        '
        'lbl_Arabic310CurrencyPartName
        '
        resources.ApplyResources(Me.lbl_Arabic310CurrencyPartName, "lbl_Arabic310CurrencyPartName")
        Me.lbl_Arabic310CurrencyPartName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_Arabic310CurrencyPartName.Name = "lbl_Arabic310CurrencyPartName"
        '
        'lbl_Arabic2CurrencyPartName
        '
        resources.ApplyResources(Me.lbl_Arabic2CurrencyPartName, "lbl_Arabic2CurrencyPartName")
        Me.lbl_Arabic2CurrencyPartName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_Arabic2CurrencyPartName.Name = "lbl_Arabic2CurrencyPartName"
        '
        'txtPartPrecision
        '
        resources.ApplyResources(Me.txtPartPrecision, "txtPartPrecision")
        Me.txtPartPrecision.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPartPrecision.Name = "txtPartPrecision"
        '
        'lbl_PartPrecision
        '
        resources.ApplyResources(Me.lbl_PartPrecision, "lbl_PartPrecision")
        Me.lbl_PartPrecision.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_PartPrecision.Name = "lbl_PartPrecision"
        '
        'txtArabic1199CurrencyPartName
        '
        resources.ApplyResources(Me.txtArabic1199CurrencyPartName, "txtArabic1199CurrencyPartName")
        Me.txtArabic1199CurrencyPartName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArabic1199CurrencyPartName.Name = "txtArabic1199CurrencyPartName"
        '
        'txtEnglishCurrencyName
        '
        resources.ApplyResources(Me.txtEnglishCurrencyName, "txtEnglishCurrencyName")
        Me.txtEnglishCurrencyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEnglishCurrencyName.Name = "txtEnglishCurrencyName"
        '
        'txtEnglishPluralCurrencyName
        '
        resources.ApplyResources(Me.txtEnglishPluralCurrencyName, "txtEnglishPluralCurrencyName")
        Me.txtEnglishPluralCurrencyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEnglishPluralCurrencyName.Name = "txtEnglishPluralCurrencyName"
        '
        'lbl_CurrCollectEnName
        '
        resources.ApplyResources(Me.lbl_CurrCollectEnName, "lbl_CurrCollectEnName")
        Me.lbl_CurrCollectEnName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_CurrCollectEnName.Name = "lbl_CurrCollectEnName"
        '
        'txtEnglishCurrencyPartName
        '
        resources.ApplyResources(Me.txtEnglishCurrencyPartName, "txtEnglishCurrencyPartName")
        Me.txtEnglishCurrencyPartName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEnglishCurrencyPartName.Name = "txtEnglishCurrencyPartName"
        '
        'lbl_CurrPortEnName
        '
        resources.ApplyResources(Me.lbl_CurrPortEnName, "lbl_CurrPortEnName")
        Me.lbl_CurrPortEnName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_CurrPortEnName.Name = "lbl_CurrPortEnName"
        '
        'txtEnglishPluralCurrencyPartName
        '
        resources.ApplyResources(Me.txtEnglishPluralCurrencyPartName, "txtEnglishPluralCurrencyPartName")
        Me.txtEnglishPluralCurrencyPartName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEnglishPluralCurrencyPartName.Name = "txtEnglishPluralCurrencyPartName"
        '
        'lbl_EnglishPluralCurrencyPartName
        '
        resources.ApplyResources(Me.lbl_EnglishPluralCurrencyPartName, "lbl_EnglishPluralCurrencyPartName")
        Me.lbl_EnglishPluralCurrencyPartName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_EnglishPluralCurrencyPartName.Name = "lbl_EnglishPluralCurrencyPartName"
        '
        'txtArabic1CurrencyName
        '
        resources.ApplyResources(Me.txtArabic1CurrencyName, "txtArabic1CurrencyName")
        Me.txtArabic1CurrencyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArabic1CurrencyName.Name = "txtArabic1CurrencyName"
        '
        'lbl_Arabic1CurrencyName
        '
        resources.ApplyResources(Me.lbl_Arabic1CurrencyName, "lbl_Arabic1CurrencyName")
        Me.lbl_Arabic1CurrencyName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_Arabic1CurrencyName.Name = "lbl_Arabic1CurrencyName"
        '
        'txtArabic310CurrencyPartName
        '
        resources.ApplyResources(Me.txtArabic310CurrencyPartName, "txtArabic310CurrencyPartName")
        Me.txtArabic310CurrencyPartName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArabic310CurrencyPartName.Name = "txtArabic310CurrencyPartName"
        '
        'txtArabic2CurrencyPartName
        '
        resources.ApplyResources(Me.txtArabic2CurrencyPartName, "txtArabic2CurrencyPartName")
        Me.txtArabic2CurrencyPartName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArabic2CurrencyPartName.Name = "txtArabic2CurrencyPartName"
        '
        'txtArabic1CurrencyPartName
        '
        resources.ApplyResources(Me.txtArabic1CurrencyPartName, "txtArabic1CurrencyPartName")
        Me.txtArabic1CurrencyPartName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArabic1CurrencyPartName.Name = "txtArabic1CurrencyPartName"
        '
        'txtArabic1199CurrencyName
        '
        resources.ApplyResources(Me.txtArabic1199CurrencyName, "txtArabic1199CurrencyName")
        Me.txtArabic1199CurrencyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArabic1199CurrencyName.Name = "txtArabic1199CurrencyName"
        '
        'lbl_Arabic1199CurrencyName
        '
        resources.ApplyResources(Me.lbl_Arabic1199CurrencyName, "lbl_Arabic1199CurrencyName")
        Me.lbl_Arabic1199CurrencyName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_Arabic1199CurrencyName.Name = "lbl_Arabic1199CurrencyName"
        '
        'txtArabic310CurrencyName
        '
        resources.ApplyResources(Me.txtArabic310CurrencyName, "txtArabic310CurrencyName")
        Me.txtArabic310CurrencyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArabic310CurrencyName.Name = "txtArabic310CurrencyName"
        '
        'lbl_Arabic310CurrencyName
        '
        resources.ApplyResources(Me.lbl_Arabic310CurrencyName, "lbl_Arabic310CurrencyName")
        Me.lbl_Arabic310CurrencyName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_Arabic310CurrencyName.Name = "lbl_Arabic310CurrencyName"
        '
        'txtCurrencyCode
        '
        resources.ApplyResources(Me.txtCurrencyCode, "txtCurrencyCode")
        Me.txtCurrencyCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrencyCode.Name = "txtCurrencyCode"
        '
        'lbl_CurrancyNo
        '
        resources.ApplyResources(Me.lbl_CurrancyNo, "lbl_CurrancyNo")
        Me.lbl_CurrancyNo.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_CurrancyNo.Name = "lbl_CurrancyNo"
        '
        'lbl_CurrencyCode
        '
        resources.ApplyResources(Me.lbl_CurrencyCode, "lbl_CurrencyCode")
        Me.lbl_CurrencyCode.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_CurrencyCode.Name = "lbl_CurrencyCode"
        '
        'txtArabic2CurrencyName
        '
        resources.ApplyResources(Me.txtArabic2CurrencyName, "txtArabic2CurrencyName")
        Me.txtArabic2CurrencyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArabic2CurrencyName.Name = "txtArabic2CurrencyName"
        '
        'lbl_Arabic2CurrencyName
        '
        resources.ApplyResources(Me.lbl_Arabic2CurrencyName, "lbl_Arabic2CurrencyName")
        Me.lbl_Arabic2CurrencyName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_Arabic2CurrencyName.Name = "lbl_Arabic2CurrencyName"
        '
        'txtCurrencyID
        '
        resources.ApplyResources(Me.txtCurrencyID, "txtCurrencyID")
        Me.txtCurrencyID.BackColor = System.Drawing.Color.White
        Me.txtCurrencyID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrencyID.Name = "txtCurrencyID"
        Me.txtCurrencyID.ReadOnly = True
        '
        'll_ExchangeCurrency
        '
        resources.ApplyResources(Me.ll_ExchangeCurrency, "ll_ExchangeCurrency")
        Me.ll_ExchangeCurrency.ImageKey = My.Resources.ArResources.PartPrecision
        Me.ll_ExchangeCurrency.Name = "ll_ExchangeCurrency"
        Me.ll_ExchangeCurrency.TabStop = True
        '
        'lbl_EnglishCurrencyName
        '
        resources.ApplyResources(Me.lbl_EnglishCurrencyName, "lbl_EnglishCurrencyName")
        Me.lbl_EnglishCurrencyName.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_EnglishCurrencyName.Name = "lbl_EnglishCurrencyName"
        '
        'lbl_CurrencyCategory
        '
        resources.ApplyResources(Me.lbl_CurrencyCategory, "lbl_CurrencyCategory")
        Me.lbl_CurrencyCategory.ImageKey = My.Resources.ArResources.PartPrecision
        Me.lbl_CurrencyCategory.Name = "lbl_CurrencyCategory"
        Me.lbl_CurrencyCategory.TabStop = True
        '
        'Frm_CurrancySetting
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_CurrencyCategory)
        Me.Controls.Add(Me.ll_ExchangeCurrency)
        Me.Controls.Add(Me.lbl_Arabic1CurrencyPartName)
        Me.Controls.Add(Me.lbl_Arabic1199CurrencyPartName)
        Me.Controls.Add(Me.lbl_Arabic310CurrencyPartName)
        Me.Controls.Add(Me.lbl_Arabic2CurrencyPartName)
        Me.Controls.Add(Me.txtPartPrecision)
        Me.Controls.Add(Me.lbl_PartPrecision)
        Me.Controls.Add(Me.txtArabic1199CurrencyPartName)
        Me.Controls.Add(Me.txtEnglishCurrencyName)
        Me.Controls.Add(Me.txtEnglishPluralCurrencyName)
        Me.Controls.Add(Me.lbl_CurrCollectEnName)
        Me.Controls.Add(Me.txtEnglishCurrencyPartName)
        Me.Controls.Add(Me.lbl_CurrPortEnName)
        Me.Controls.Add(Me.txtEnglishPluralCurrencyPartName)
        Me.Controls.Add(Me.lbl_EnglishPluralCurrencyPartName)
        Me.Controls.Add(Me.txtArabic1CurrencyName)
        Me.Controls.Add(Me.lbl_Arabic1CurrencyName)
        Me.Controls.Add(Me.txtArabic310CurrencyPartName)
        Me.Controls.Add(Me.txtArabic2CurrencyPartName)
        Me.Controls.Add(Me.txtArabic1CurrencyPartName)
        Me.Controls.Add(Me.txtArabic1199CurrencyName)
        Me.Controls.Add(Me.lbl_Arabic1199CurrencyName)
        Me.Controls.Add(Me.txtArabic310CurrencyName)
        Me.Controls.Add(Me.lbl_Arabic310CurrencyName)
        Me.Controls.Add(Me.txtCurrencyCode)
        Me.Controls.Add(Me.lbl_EnglishCurrencyName)
        Me.Controls.Add(Me.lbl_CurrancyNo)
        Me.Controls.Add(Me.lbl_CurrencyCode)
        Me.Controls.Add(Me.txtArabic2CurrencyName)
        Me.Controls.Add(Me.lbl_Arabic2CurrencyName)
        Me.Controls.Add(Me.txtCurrencyID)
        Me.Controls.Add(Me.TreeCurrency)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MaximizeBox = False
        Me.Name = "Frm_CurrancySetting"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TreeCurrency As TreeView
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btn_StripNew As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btn_StripUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents btn_StripSave As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents btn_StripRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents btn_StripExit As ToolStripButton
    Friend WithEvents lbl_Arabic1CurrencyPartName As Label
    Friend WithEvents lbl_Arabic1199CurrencyPartName As Label
    Friend WithEvents lbl_Arabic310CurrencyPartName As Label
    Friend WithEvents lbl_Arabic2CurrencyPartName As Label
    Friend WithEvents txtPartPrecision As TextBox
    Friend WithEvents lbl_PartPrecision As Label
    Friend WithEvents txtArabic1199CurrencyPartName As TextBox
    Friend WithEvents txtEnglishCurrencyName As TextBox
    Friend WithEvents txtEnglishPluralCurrencyName As TextBox
    Friend WithEvents lbl_CurrCollectEnName As Label
    Friend WithEvents txtEnglishCurrencyPartName As TextBox
    Friend WithEvents lbl_CurrPortEnName As Label
    Friend WithEvents txtEnglishPluralCurrencyPartName As TextBox
    Friend WithEvents lbl_EnglishPluralCurrencyPartName As Label
    Friend WithEvents txtArabic1CurrencyName As TextBox
    Friend WithEvents lbl_Arabic1CurrencyName As Label
    Friend WithEvents txtArabic310CurrencyPartName As TextBox
    Friend WithEvents txtArabic2CurrencyPartName As TextBox
    Friend WithEvents txtArabic1CurrencyPartName As TextBox
    Friend WithEvents txtArabic1199CurrencyName As TextBox
    Friend WithEvents lbl_Arabic1199CurrencyName As Label
    Friend WithEvents txtArabic310CurrencyName As TextBox
    Friend WithEvents lbl_Arabic310CurrencyName As Label
    Friend WithEvents txtCurrencyCode As TextBox
    Friend WithEvents lbl_CurrancyNo As Label
    Friend WithEvents lbl_CurrencyCode As Label
    Friend WithEvents txtArabic2CurrencyName As TextBox
    Friend WithEvents lbl_Arabic2CurrencyName As Label
    Friend WithEvents txtCurrencyID As TextBox
    Friend WithEvents ll_ExchangeCurrency As LinkLabel
    Friend WithEvents lbl_EnglishCurrencyName As Label
    Friend WithEvents lbl_CurrencyCategory As LinkLabel
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents btn_Keyboard1 As ToolStripButton
End Class
