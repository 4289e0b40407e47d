<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ProductSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ProductSearch))
        Me.lbl_ProductName = New System.Windows.Forms.Label()
        Me.txtSearchByName = New System.Windows.Forms.TextBox()
        Me.GV_Products = New System.Windows.Forms.DataGridView()
        CType(Me.GV_Products, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_ProductName
        '
        resources.ApplyResources(Me.lbl_ProductName, "lbl_ProductName")
        Me.lbl_ProductName.Name = "lbl_ProductName"
        '
        'txtSearchByName
        '
        resources.ApplyResources(Me.txtSearchByName, "txtSearchByName")
        Me.txtSearchByName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchByName.Name = "txtSearchByName"
        '
        'GV_Products
        '
        resources.ApplyResources(Me.GV_Products, "GV_Products")
        Me.GV_Products.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_Products.Name = "GV_Products"
        '
        'frm_ProductSearch
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GV_Products)
        Me.Controls.Add(Me.txtSearchByName)
        Me.Controls.Add(Me.lbl_ProductName)
        Me.Name = "frm_ProductSearch"
        CType(Me.GV_Products, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_ProductName As Label
    Friend WithEvents txtSearchByName As Windows.Forms.TextBox
    Friend WithEvents GV_Products As Windows.Forms.DataGridView
End Class
