<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ImportExcel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ImportExcel))
        Me.Btn_SelectFile = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GV_TempTable = New System.Windows.Forms.DataGridView()
        Me.GV_Tabels = New System.Windows.Forms.DataGridView()
        Me.GV_Table = New System.Windows.Forms.DataGridView()
        Me.cmbTabelsName = New System.Windows.Forms.ComboBox()
        CType(Me.GV_TempTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_Tabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_Table, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_SelectFile
        '
        resources.ApplyResources(Me.Btn_SelectFile, "Btn_SelectFile")
        Me.Btn_SelectFile.Name = "Btn_SelectFile"
        Me.Btn_SelectFile.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'GV_TempTable
        '
        resources.ApplyResources(Me.GV_TempTable, "GV_TempTable")
        Me.GV_TempTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_TempTable.Name = "GV_TempTable"
        '
        'GV_Tabels
        '
        resources.ApplyResources(Me.GV_Tabels, "GV_Tabels")
        Me.GV_Tabels.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_Tabels.Name = "GV_Tabels"
        '
        'GV_Table
        '
        resources.ApplyResources(Me.GV_Table, "GV_Table")
        Me.GV_Table.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_Table.Name = "GV_Table"
        '
        'cmbTabelsName
        '
        resources.ApplyResources(Me.cmbTabelsName, "cmbTabelsName")
        Me.cmbTabelsName.DropDownHeight = 120
        Me.cmbTabelsName.DropDownWidth = 130
        Me.cmbTabelsName.FormattingEnabled = True
        Me.cmbTabelsName.Name = "cmbTabelsName"
        '
        'Frm_ImportExcel
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbTabelsName)
        Me.Controls.Add(Me.GV_Table)
        Me.Controls.Add(Me.GV_Tabels)
        Me.Controls.Add(Me.GV_TempTable)
        Me.Controls.Add(Me.Btn_SelectFile)
        Me.Name = "Frm_ImportExcel"
        CType(Me.GV_TempTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_Tabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_Table, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Btn_SelectFile As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents GV_TempTable As DataGridView
    Friend WithEvents GV_Tabels As DataGridView
    Friend WithEvents GV_Table As DataGridView
    Friend WithEvents cmbTabelsName As ComboBox
End Class
