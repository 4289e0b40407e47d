<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SearchTrans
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SearchTrans))
        Me.gv_Data = New System.Windows.Forms.DataGridView()
        Me.Col_TransID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_CreateDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_FromStore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ToStore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_FromS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ToS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Note = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.gv_Data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gv_Data
        '
        resources.ApplyResources(Me.gv_Data, "gv_Data")
        Me.gv_Data.AllowUserToAddRows = False
        Me.gv_Data.AllowUserToDeleteRows = False
        Me.gv_Data.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gv_Data.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gv_Data.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_TransID, Me.Col_CreateDate, Me.Col_FromStore, Me.Col_ToStore, Me.Col_FromS, Me.Col_ToS, Me.Col_Note})
        Me.gv_Data.MultiSelect = False
        Me.gv_Data.Name = "gv_Data"
        Me.gv_Data.ReadOnly = True
        Me.gv_Data.RowHeadersVisible = False
        Me.gv_Data.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Col_TransID
        '
        Me.Col_TransID.DataPropertyName = "ID"
        Me.Col_TransID.FillWeight = 50!
        resources.ApplyResources(Me.Col_TransID, "Col_TransID")
        Me.Col_TransID.Name = "Col_TransID"
        Me.Col_TransID.ReadOnly = True
        Me.Col_TransID.ToolTipText = Global.QuaneTec.My.Resources.UkrainianResources.String1
        '
        'Col_CreateDate
        '
        Me.Col_CreateDate.DataPropertyName = "TraDate"
        Me.Col_CreateDate.FillWeight = 75!
        resources.ApplyResources(Me.Col_CreateDate, "Col_CreateDate")
        Me.Col_CreateDate.Name = "Col_CreateDate"
        Me.Col_CreateDate.ReadOnly = True
        Me.Col_CreateDate.ToolTipText = Global.QuaneTec.My.Resources.UkrainianResources.String1
        '
        'Col_FromStore
        '
        Me.Col_FromStore.DataPropertyName = "FromStore"
        resources.ApplyResources(Me.Col_FromStore, "Col_FromStore")
        Me.Col_FromStore.Name = "Col_FromStore"
        Me.Col_FromStore.ReadOnly = True
        Me.Col_FromStore.ToolTipText = Global.QuaneTec.My.Resources.UkrainianResources.String1
        '
        'Col_ToStore
        '
        Me.Col_ToStore.DataPropertyName = "ToStore"
        resources.ApplyResources(Me.Col_ToStore, "Col_ToStore")
        Me.Col_ToStore.Name = "Col_ToStore"
        Me.Col_ToStore.ReadOnly = True
        Me.Col_ToStore.ToolTipText = Global.QuaneTec.My.Resources.UkrainianResources.String1
        '
        'Col_FromS
        '
        Me.Col_FromS.DataPropertyName = "FromS"
        Me.Col_FromS.FillWeight = 70.0!
        resources.ApplyResources(Me.Col_FromS, "Col_FromS")
        Me.Col_FromS.Name = "Col_FromS"
        Me.Col_FromS.ReadOnly = True
        Me.Col_FromS.ToolTipText = Global.QuaneTec.My.Resources.UkrainianResources.String1
        '
        'Col_ToS
        '
        Me.Col_ToS.DataPropertyName = "ToS"
        Me.Col_ToS.FillWeight = 70.0!
        resources.ApplyResources(Me.Col_ToS, "Col_ToS")
        Me.Col_ToS.Name = "Col_ToS"
        Me.Col_ToS.ReadOnly = True
        Me.Col_ToS.ToolTipText = Global.QuaneTec.My.Resources.UkrainianResources.String1
        '
        'Col_Note
        '
        Me.Col_Note.DataPropertyName = "Note"
        resources.ApplyResources(Me.Col_Note, "Col_Note")
        Me.Col_Note.Name = "Col_Note"
        Me.Col_Note.ReadOnly = True
        Me.Col_Note.ToolTipText = Global.QuaneTec.My.Resources.UkrainianResources.String1
        '
        'Frm_SearchTrans
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gv_Data)
        Me.MaximizeBox = False
        Me.Name = "Frm_SearchTrans"
        CType(Me.gv_Data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gv_Data As System.Windows.Forms.DataGridView
    Friend WithEvents Col_TransID As DataGridViewTextBoxColumn
    Friend WithEvents Col_CreateDate As DataGridViewTextBoxColumn
    Friend WithEvents Col_FromStore As DataGridViewTextBoxColumn
    Friend WithEvents Col_ToStore As DataGridViewTextBoxColumn
    Friend WithEvents Col_FromS As DataGridViewTextBoxColumn
    Friend WithEvents Col_ToS As DataGridViewTextBoxColumn
    Friend WithEvents Col_Note As DataGridViewTextBoxColumn
End Class
