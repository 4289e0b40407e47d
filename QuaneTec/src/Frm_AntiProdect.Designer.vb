<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_AntiProdect
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_AntiProdect))
        Me.btn_Search = New System.Windows.Forms.Button()
        Me.lbl_ItemNo = New System.Windows.Forms.Label()
        Me.txtBarcod = New System.Windows.Forms.TextBox()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.gvAlternative = New System.Windows.Forms.DataGridView()
        Me.Col_Barcod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ProdectName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gvAlternative, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_Search
        '
        resources.ApplyResources(Me.btn_Search, "btn_Search")
        Me.btn_Search.ImageKey = Global.QuaneTec.My.Resources.ArResources.String1
        Me.btn_Search.Name = "btn_Search"
        Me.btn_Search.UseVisualStyleBackColor = True
        '
        'lbl_ItemNo
        '
        resources.ApplyResources(Me.lbl_ItemNo, "lbl_ItemNo")
        Me.lbl_ItemNo.ImageKey = Global.QuaneTec.My.Resources.ArResources.String1
        Me.lbl_ItemNo.Name = "lbl_ItemNo"
        '
        'txtBarcod
        '
        resources.ApplyResources(Me.txtBarcod, "txtBarcod")
        Me.txtBarcod.Name = "txtBarcod"
        '
        'Btn_Save
        '
        resources.ApplyResources(Me.Btn_Save, "Btn_Save")
        Me.Btn_Save.ImageKey = Global.QuaneTec.My.Resources.ArResources.String1
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'gvAlternative
        '
        resources.ApplyResources(Me.gvAlternative, "gvAlternative")
        Me.gvAlternative.AllowUserToAddRows = False
        Me.gvAlternative.AllowUserToResizeColumns = False
        Me.gvAlternative.AllowUserToResizeRows = False
        Me.gvAlternative.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvAlternative.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Barcod, Me.Col_ProdectName})
        Me.gvAlternative.Name = "gvAlternative"
        Me.gvAlternative.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_Barcod
        '
        resources.ApplyResources(Me.Col_Barcod, "Col_Barcod")
        Me.Col_Barcod.Name = "Col_Barcod"
        Me.Col_Barcod.ReadOnly = True
        Me.Col_Barcod.ToolTipText = Global.QuaneTec.My.Resources.ArResources.String1
        '
        'Col_ProdectName
        '
        resources.ApplyResources(Me.Col_ProdectName, "Col_ProdectName")
        Me.Col_ProdectName.Name = "Col_ProdectName"
        Me.Col_ProdectName.ReadOnly = True
        Me.Col_ProdectName.ToolTipText = Global.QuaneTec.My.Resources.ArResources.String1
        '
        'Frm_AntiProdect
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btn_Search)
        Me.Controls.Add(Me.lbl_ItemNo)
        Me.Controls.Add(Me.txtBarcod)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.gvAlternative)
        Me.MaximizeBox = False
        Me.Name = "Frm_AntiProdect"
        CType(Me.gvAlternative, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Search As Button
    Friend WithEvents lbl_ItemNo As Label
    Friend WithEvents txtBarcod As TextBox
    Friend WithEvents Btn_Save As Button
    Friend WithEvents gvAlternative As DataGridView
    Friend WithEvents Col_Barcod As DataGridViewTextBoxColumn
    Friend WithEvents Col_ProdectName As DataGridViewTextBoxColumn
End Class
