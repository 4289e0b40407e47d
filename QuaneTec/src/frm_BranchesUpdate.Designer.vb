<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BranchesUpdate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_BranchesUpdate))
        Me.Btn_Update = New System.Windows.Forms.Button()
        Me.GV_TransferVouchers = New System.Windows.Forms.DataGridView()
        Me.CB_SelectAllBranches = New System.Windows.Forms.CheckBox()
        Me.CB_UpdateCustomer = New System.Windows.Forms.CheckBox()
        Me.CB_UpdateFlavors = New System.Windows.Forms.CheckBox()
        Me.CB_UpdateGiftVoucher = New System.Windows.Forms.CheckBox()
        Me.CB_UpdateProducts = New System.Windows.Forms.CheckBox()
        Me.CB_UpdatePointCard = New System.Windows.Forms.CheckBox()
        Me.CB_UpdateOffers = New System.Windows.Forms.CheckBox()
        Me.CB_UpdateUsers = New System.Windows.Forms.CheckBox()
        Me.CB_UpdateSubCat = New System.Windows.Forms.CheckBox()
        Me.CB_UpdateCreditCards = New System.Windows.Forms.CheckBox()
        Me.CB_SelectAllUpdated = New System.Windows.Forms.CheckBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.CB_UpdateAltratvItem = New System.Windows.Forms.CheckBox()
        Me.CB_UpdateMainCat = New System.Windows.Forms.CheckBox()
        Me.CB_UpdateQty = New System.Windows.Forms.CheckBox()
        Me.chkCol = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_BranchNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DbName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_InstanceName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.picCol = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Col_BranchName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_StatusType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.GV_TransferVouchers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_Update
        '
        Me.Btn_Update.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.Btn_Update, "Btn_Update")
        Me.Btn_Update.Name = "Btn_Update"
        Me.Btn_Update.UseVisualStyleBackColor = True
        '
        'GV_TransferVouchers
        '
        Me.GV_TransferVouchers.AllowUserToAddRows = False
        Me.GV_TransferVouchers.AllowUserToDeleteRows = False
        Me.GV_TransferVouchers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GV_TransferVouchers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_TransferVouchers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chkCol, Me.Col_BranchNo, Me.Col_DbName, Me.Col_InstanceName, Me.CS, Me.picCol, Me.Col_BranchName, Me.Col_StatusType})
        resources.ApplyResources(Me.GV_TransferVouchers, "GV_TransferVouchers")
        Me.GV_TransferVouchers.Name = "GV_TransferVouchers"
        '
        'CB_SelectAllBranches
        '
        Me.CB_SelectAllBranches.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_SelectAllBranches, "CB_SelectAllBranches")
        Me.CB_SelectAllBranches.Name = "CB_SelectAllBranches"
        Me.CB_SelectAllBranches.UseVisualStyleBackColor = True
        '
        'CB_UpdateCustomer
        '
        Me.CB_UpdateCustomer.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_UpdateCustomer, "CB_UpdateCustomer")
        Me.CB_UpdateCustomer.Name = "CB_UpdateCustomer"
        Me.CB_UpdateCustomer.UseVisualStyleBackColor = True
        '
        'CB_UpdateFlavors
        '
        Me.CB_UpdateFlavors.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_UpdateFlavors, "CB_UpdateFlavors")
        Me.CB_UpdateFlavors.Name = "CB_UpdateFlavors"
        Me.CB_UpdateFlavors.UseVisualStyleBackColor = True
        '
        'CB_UpdateGiftVoucher
        '
        Me.CB_UpdateGiftVoucher.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_UpdateGiftVoucher, "CB_UpdateGiftVoucher")
        Me.CB_UpdateGiftVoucher.Name = "CB_UpdateGiftVoucher"
        Me.CB_UpdateGiftVoucher.UseVisualStyleBackColor = True
        '
        'CB_UpdateProducts
        '
        Me.CB_UpdateProducts.Checked = True
        Me.CB_UpdateProducts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_UpdateProducts.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_UpdateProducts, "CB_UpdateProducts")
        Me.CB_UpdateProducts.Name = "CB_UpdateProducts"
        Me.CB_UpdateProducts.UseVisualStyleBackColor = True
        '
        'CB_UpdatePointCard
        '
        Me.CB_UpdatePointCard.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_UpdatePointCard, "CB_UpdatePointCard")
        Me.CB_UpdatePointCard.Name = "CB_UpdatePointCard"
        Me.CB_UpdatePointCard.UseVisualStyleBackColor = True
        '
        'CB_UpdateOffers
        '
        Me.CB_UpdateOffers.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_UpdateOffers, "CB_UpdateOffers")
        Me.CB_UpdateOffers.Name = "CB_UpdateOffers"
        Me.CB_UpdateOffers.UseVisualStyleBackColor = True
        '
        'CB_UpdateUsers
        '
        Me.CB_UpdateUsers.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_UpdateUsers, "CB_UpdateUsers")
        Me.CB_UpdateUsers.Name = "CB_UpdateUsers"
        Me.CB_UpdateUsers.UseVisualStyleBackColor = True
        '
        'CB_UpdateSubCat
        '
        Me.CB_UpdateSubCat.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_UpdateSubCat, "CB_UpdateSubCat")
        Me.CB_UpdateSubCat.Name = "CB_UpdateSubCat"
        Me.CB_UpdateSubCat.UseVisualStyleBackColor = True
        '
        'CB_UpdateCreditCards
        '
        Me.CB_UpdateCreditCards.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_UpdateCreditCards, "CB_UpdateCreditCards")
        Me.CB_UpdateCreditCards.Name = "CB_UpdateCreditCards"
        Me.CB_UpdateCreditCards.UseVisualStyleBackColor = True
        '
        'CB_SelectAllUpdated
        '
        Me.CB_SelectAllUpdated.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_SelectAllUpdated, "CB_SelectAllUpdated")
        Me.CB_SelectAllUpdated.Name = "CB_SelectAllUpdated"
        Me.CB_SelectAllUpdated.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'CB_UpdateAltratvItem
        '
        Me.CB_UpdateAltratvItem.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_UpdateAltratvItem, "CB_UpdateAltratvItem")
        Me.CB_UpdateAltratvItem.Name = "CB_UpdateAltratvItem"
        Me.CB_UpdateAltratvItem.UseVisualStyleBackColor = True
        '
        'CB_UpdateMainCat
        '
        Me.CB_UpdateMainCat.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_UpdateMainCat, "CB_UpdateMainCat")
        Me.CB_UpdateMainCat.Name = "CB_UpdateMainCat"
        Me.CB_UpdateMainCat.UseVisualStyleBackColor = True
        '
        'CB_UpdateQty
        '
        Me.CB_UpdateQty.ImageKey = My.Resources.EnResources.Branch
        resources.ApplyResources(Me.CB_UpdateQty, "CB_UpdateQty")
        Me.CB_UpdateQty.Name = "CB_UpdateQty"
        Me.CB_UpdateQty.UseVisualStyleBackColor = True
        '
        'chkCol
        '
        Me.chkCol.FillWeight = 99.49239!
        resources.ApplyResources(Me.chkCol, "chkCol")
        Me.chkCol.Name = "chkCol"
        Me.chkCol.ToolTipText = My.Resources.EnResources.Branch
        '
        'Col_BranchNo
        '
        resources.ApplyResources(Me.Col_BranchNo, "Col_BranchNo")
        Me.Col_BranchNo.Name = "Col_BranchNo"
        '
        'Col_DbName
        '
        resources.ApplyResources(Me.Col_DbName, "Col_DbName")
        Me.Col_DbName.Name = "Col_DbName"
        '
        'Col_InstanceName
        '
        resources.ApplyResources(Me.Col_InstanceName, "Col_InstanceName")
        Me.Col_InstanceName.Name = "Col_InstanceName"
        '
        'CS
        '
        resources.ApplyResources(Me.CS, "CS")
        Me.CS.Name = "CS"
        Me.CS.ToolTipText = My.Resources.EnResources.Branch
        '
        'picCol
        '
        Me.picCol.FillWeight = 30.0!
        resources.ApplyResources(Me.picCol, "picCol")
        Me.picCol.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.picCol.Name = "picCol"
        Me.picCol.ReadOnly = True
        Me.picCol.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.picCol.ToolTipText = My.Resources.EnResources.Branch
        '
        'Col_BranchName
        '
        Me.Col_BranchName.FillWeight = 99.49239!
        resources.ApplyResources(Me.Col_BranchName, "Col_BranchName")
        Me.Col_BranchName.Name = "Col_BranchName"
        Me.Col_BranchName.ReadOnly = True
        Me.Col_BranchName.ToolTipText = My.Resources.EnResources.Branch
        '
        'Col_StatusType
        '
        Me.Col_StatusType.FillWeight = 99.49239!
        resources.ApplyResources(Me.Col_StatusType, "Col_StatusType")
        Me.Col_StatusType.Name = "Col_StatusType"
        Me.Col_StatusType.ReadOnly = True
        Me.Col_StatusType.ToolTipText = My.Resources.EnResources.Branch
        '
        'frm_BranchesUpdate
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CB_UpdateMainCat)
        Me.Controls.Add(Me.CB_UpdateAltratvItem)
        Me.Controls.Add(Me.CB_SelectAllUpdated)
        Me.Controls.Add(Me.CB_UpdateUsers)
        Me.Controls.Add(Me.CB_UpdateSubCat)
        Me.Controls.Add(Me.CB_UpdateQty)
        Me.Controls.Add(Me.CB_UpdateCreditCards)
        Me.Controls.Add(Me.CB_UpdateProducts)
        Me.Controls.Add(Me.CB_UpdatePointCard)
        Me.Controls.Add(Me.CB_UpdateOffers)
        Me.Controls.Add(Me.CB_UpdateGiftVoucher)
        Me.Controls.Add(Me.CB_UpdateFlavors)
        Me.Controls.Add(Me.CB_UpdateCustomer)
        Me.Controls.Add(Me.CB_SelectAllBranches)
        Me.Controls.Add(Me.GV_TransferVouchers)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Btn_Update)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_BranchesUpdate"
        CType(Me.GV_TransferVouchers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Btn_Update As Button
    Friend WithEvents GV_TransferVouchers As DataGridView
    Friend WithEvents CB_SelectAllBranches As CheckBox
    Friend WithEvents CB_UpdateCustomer As CheckBox
    Friend WithEvents CB_UpdateFlavors As CheckBox
    Friend WithEvents CB_UpdateGiftVoucher As CheckBox
    Friend WithEvents CB_UpdateProducts As CheckBox
    Friend WithEvents CB_UpdatePointCard As CheckBox
    Friend WithEvents CB_UpdateOffers As CheckBox
    Friend WithEvents CB_UpdateUsers As CheckBox
    Friend WithEvents CB_UpdateSubCat As CheckBox
    Friend WithEvents CB_UpdateCreditCards As CheckBox
    Friend WithEvents CB_SelectAllUpdated As CheckBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents CB_UpdateAltratvItem As CheckBox
    Friend WithEvents CB_UpdateMainCat As CheckBox
    Friend WithEvents CB_UpdateQty As CheckBox
    Friend WithEvents chkCol As DataGridViewCheckBoxColumn
    Friend WithEvents Col_BranchNo As DataGridViewTextBoxColumn
    Friend WithEvents Col_DbName As DataGridViewTextBoxColumn
    Friend WithEvents Col_InstanceName As DataGridViewTextBoxColumn
    Friend WithEvents CS As DataGridViewTextBoxColumn
    Friend WithEvents picCol As DataGridViewImageColumn
    Friend WithEvents Col_BranchName As DataGridViewTextBoxColumn
    Friend WithEvents Col_StatusType As DataGridViewTextBoxColumn
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
