<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Store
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Store))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Branch = New System.Windows.Forms.Label()
        Me.cmbBranchs = New System.Windows.Forms.ComboBox()
        Me.txtCostAccount = New System.Windows.Forms.TextBox()
        Me.lbl_CostCalc = New System.Windows.Forms.Label()
        Me.CB_PurchasesStore = New System.Windows.Forms.CheckBox()
        Me.CB_Defaultinvoice = New System.Windows.Forms.CheckBox()
        Me.lbl_EnName = New System.Windows.Forms.Label()
        Me.lbl_ArName = New System.Windows.Forms.Label()
        Me.TreeStores = New System.Windows.Forms.TreeView()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.lbl_StorePhone2 = New System.Windows.Forms.Label()
        Me.lbl_StoreNote = New System.Windows.Forms.Label()
        Me.lbl_StorID = New System.Windows.Forms.Label()
        Me.txtStoreEName = New System.Windows.Forms.TextBox()
        Me.txtPhone2 = New System.Windows.Forms.TextBox()
        Me.lbl_StoreAddress = New System.Windows.Forms.Label()
        Me.txtPhone1 = New System.Windows.Forms.TextBox()
        Me.lbl_StorePhone1 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtStoreAName = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_StripNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_Keyboard1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.txtStoreNo = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBox1.Controls.Add(Me.lbl_Branch)
        Me.GroupBox1.Controls.Add(Me.cmbBranchs)
        Me.GroupBox1.Controls.Add(Me.txtCostAccount)
        Me.GroupBox1.Controls.Add(Me.lbl_CostCalc)
        Me.GroupBox1.Controls.Add(Me.CB_PurchasesStore)
        Me.GroupBox1.Controls.Add(Me.CB_Defaultinvoice)
        Me.GroupBox1.Controls.Add(Me.lbl_EnName)
        Me.GroupBox1.Controls.Add(Me.lbl_ArName)
        Me.GroupBox1.Controls.Add(Me.TreeStores)
        Me.GroupBox1.Controls.Add(Me.txtNotes)
        Me.GroupBox1.Controls.Add(Me.lbl_StorePhone2)
        Me.GroupBox1.Controls.Add(Me.lbl_StoreNote)
        Me.GroupBox1.Controls.Add(Me.lbl_StorID)
        Me.GroupBox1.Controls.Add(Me.txtStoreEName)
        Me.GroupBox1.Controls.Add(Me.txtPhone2)
        Me.GroupBox1.Controls.Add(Me.lbl_StoreAddress)
        Me.GroupBox1.Controls.Add(Me.txtPhone1)
        Me.GroupBox1.Controls.Add(Me.lbl_StorePhone1)
        Me.GroupBox1.Controls.Add(Me.txtAddress)
        Me.GroupBox1.Controls.Add(Me.txtStoreAName)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.txtStoreNo)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_Branch
        '
        resources.ApplyResources(Me.lbl_Branch, "lbl_Branch")
        Me.lbl_Branch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_Branch.ImageKey = My.Resources.ArResources.StorID
        Me.lbl_Branch.Name = "lbl_Branch"
        '
        'cmbBranchs
        '
        Me.cmbBranchs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBranchs.FormattingEnabled = True
        resources.ApplyResources(Me.cmbBranchs, "cmbBranchs")
        Me.cmbBranchs.Name = "cmbBranchs"
        Me.cmbBranchs.TabStop = False
        '
        'txtCostAccount
        '
        Me.txtCostAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCostAccount, "txtCostAccount")
        Me.txtCostAccount.Name = "txtCostAccount"
        Me.txtCostAccount.TabStop = False
        '
        'lbl_CostCalc
        '
        resources.ApplyResources(Me.lbl_CostCalc, "lbl_CostCalc")
        Me.lbl_CostCalc.ImageKey = My.Resources.ArResources.StorID
        Me.lbl_CostCalc.Name = "lbl_CostCalc"
        '
        'CB_PurchasesStore
        '
        resources.ApplyResources(Me.CB_PurchasesStore, "CB_PurchasesStore")
        Me.CB_PurchasesStore.BackColor = System.Drawing.Color.Transparent
        Me.CB_PurchasesStore.ImageKey = My.Resources.ArResources.StorID
        Me.CB_PurchasesStore.Name = "CB_PurchasesStore"
        Me.CB_PurchasesStore.TabStop = False
        Me.CB_PurchasesStore.UseVisualStyleBackColor = False
        '
        'CB_Defaultinvoice
        '
        resources.ApplyResources(Me.CB_Defaultinvoice, "CB_Defaultinvoice")
        Me.CB_Defaultinvoice.BackColor = System.Drawing.Color.Transparent
        Me.CB_Defaultinvoice.ImageKey = My.Resources.ArResources.StorID
        Me.CB_Defaultinvoice.Name = "CB_Defaultinvoice"
        Me.CB_Defaultinvoice.TabStop = False
        Me.CB_Defaultinvoice.UseVisualStyleBackColor = False
        '
        'lbl_EnName
        '
        resources.ApplyResources(Me.lbl_EnName, "lbl_EnName")
        Me.lbl_EnName.ImageKey = My.Resources.ArResources.StorID
        Me.lbl_EnName.Name = "lbl_EnName"
        '
        'lbl_ArName
        '
        resources.ApplyResources(Me.lbl_ArName, "lbl_ArName")
        Me.lbl_ArName.ImageKey = My.Resources.ArResources.StorID
        Me.lbl_ArName.Name = "lbl_ArName"
        '
        'TreeStores
        '
        Me.TreeStores.ImageKey = My.Resources.ArResources.StorID
        resources.ApplyResources(Me.TreeStores, "TreeStores")
        Me.TreeStores.Name = "TreeStores"
        Me.TreeStores.SelectedImageKey = My.Resources.ArResources.StorID
        Me.TreeStores.TabStop = False
        '
        'txtNotes
        '
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        '
        'lbl_StorePhone2
        '
        resources.ApplyResources(Me.lbl_StorePhone2, "lbl_StorePhone2")
        Me.lbl_StorePhone2.ImageKey = My.Resources.ArResources.StorID
        Me.lbl_StorePhone2.Name = "lbl_StorePhone2"
        '
        'lbl_StoreNote
        '
        resources.ApplyResources(Me.lbl_StoreNote, "lbl_StoreNote")
        Me.lbl_StoreNote.ImageKey = My.Resources.ArResources.StorID
        Me.lbl_StoreNote.Name = "lbl_StoreNote"
        '
        'lbl_StorID
        '
        resources.ApplyResources(Me.lbl_StorID, "lbl_StorID")
        Me.lbl_StorID.ImageKey = My.Resources.ArResources.StorID
        Me.lbl_StorID.Name = "lbl_StorID"
        '
        'txtStoreEName
        '
        Me.txtStoreEName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtStoreEName, "txtStoreEName")
        Me.txtStoreEName.Name = "txtStoreEName"
        '
        'txtPhone2
        '
        Me.txtPhone2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPhone2, "txtPhone2")
        Me.txtPhone2.Name = "txtPhone2"
        '
        'lbl_StoreAddress
        '
        resources.ApplyResources(Me.lbl_StoreAddress, "lbl_StoreAddress")
        Me.lbl_StoreAddress.ImageKey = My.Resources.ArResources.StorID
        Me.lbl_StoreAddress.Name = "lbl_StoreAddress"
        '
        'txtPhone1
        '
        Me.txtPhone1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPhone1, "txtPhone1")
        Me.txtPhone1.Name = "txtPhone1"
        '
        'lbl_StorePhone1
        '
        resources.ApplyResources(Me.lbl_StorePhone1, "lbl_StorePhone1")
        Me.lbl_StorePhone1.ImageKey = My.Resources.ArResources.StorID
        Me.lbl_StorePhone1.Name = "lbl_StorePhone1"
        '
        'txtAddress
        '
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAddress, "txtAddress")
        Me.txtAddress.Name = "txtAddress"
        '
        'txtStoreAName
        '
        Me.txtStoreAName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtStoreAName, "txtStoreAName")
        Me.txtStoreAName.Name = "txtStoreAName"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator4, Me.btn_StripDelete, Me.ToolStripSeparator2, Me.btn_StripSave, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator7, Me.btn_Keyboard1, Me.ToolStripSeparator3, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
        Me.btn_StripNew.Tag = "1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'btn_StripUpdate
        '
        Me.btn_StripUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripUpdate, "btn_StripUpdate")
        Me.btn_StripUpdate.Name = "btn_StripUpdate"
        Me.btn_StripUpdate.Tag = "2"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        Me.btn_StripDelete.Tag = My.Resources.ArResources.PrintByCat
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
        Me.btn_StripSave.Tag = "0"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'btn_StripRefresh
        '
        Me.btn_StripRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripRefresh, "btn_StripRefresh")
        Me.btn_StripRefresh.Name = "btn_StripRefresh"
        Me.btn_StripRefresh.Tag = "4"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'btn_Keyboard1
        '
        Me.btn_Keyboard1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_Keyboard1, "btn_Keyboard1")
        Me.btn_Keyboard1.Name = "btn_Keyboard1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        Me.btn_StripExit.Tag = "5"
        '
        'txtStoreNo
        '
        Me.txtStoreNo.BackColor = System.Drawing.Color.White
        Me.txtStoreNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtStoreNo, "txtStoreNo")
        Me.txtStoreNo.Name = "txtStoreNo"
        '
        'frm_Store
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_Store"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TreeStores As System.Windows.Forms.TreeView
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lbl_StorePhone2 As System.Windows.Forms.Label
    Friend WithEvents lbl_StoreNote As System.Windows.Forms.Label
    Friend WithEvents lbl_StorID As System.Windows.Forms.Label
    Friend WithEvents txtStoreEName As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_StoreAddress As System.Windows.Forms.Label
    Friend WithEvents txtPhone1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_StorePhone1 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtStoreAName As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtStoreNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_EnName As System.Windows.Forms.Label
    Friend WithEvents lbl_ArName As System.Windows.Forms.Label
    Friend WithEvents CB_PurchasesStore As System.Windows.Forms.CheckBox
    Friend WithEvents CB_Defaultinvoice As System.Windows.Forms.CheckBox
    Friend WithEvents txtCostAccount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CostCalc As Label
    Friend WithEvents lbl_Branch As Label
    Friend WithEvents cmbBranchs As ComboBox
    Friend WithEvents btn_Keyboard1 As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents btn_StripDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
End Class
