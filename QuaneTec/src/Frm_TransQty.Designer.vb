<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_TransQty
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TransQty))
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Cmb_FromStoreQty = New System.Windows.Forms.ComboBox()
        Me.Cmb_ToStoreQty = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtQtyStore = New System.Windows.Forms.TextBox()
        Me.txt_TransQty = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Btn_TransQty = New System.Windows.Forms.Button()
        Me.txtP_Barcode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label94
        '
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.Name = "Label94"
        '
        'Cmb_FromStoreQty
        '
        Me.Cmb_FromStoreQty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Cmb_FromStoreQty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmb_FromStoreQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Cmb_FromStoreQty, "Cmb_FromStoreQty")
        Me.Cmb_FromStoreQty.FormattingEnabled = True
        Me.Cmb_FromStoreQty.Name = "Cmb_FromStoreQty"
        '
        'Cmb_ToStoreQty
        '
        Me.Cmb_ToStoreQty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Cmb_ToStoreQty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmb_ToStoreQty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.Cmb_ToStoreQty, "Cmb_ToStoreQty")
        Me.Cmb_ToStoreQty.FormattingEnabled = True
        Me.Cmb_ToStoreQty.Name = "Cmb_ToStoreQty"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label93
        '
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.Name = "Label93"
        '
        'txtQtyStore
        '
        Me.txtQtyStore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtQtyStore, "txtQtyStore")
        Me.txtQtyStore.Name = "txtQtyStore"
        '
        'txt_TransQty
        '
        Me.txt_TransQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_TransQty, "txt_TransQty")
        Me.txt_TransQty.Name = "txt_TransQty"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Btn_TransQty
        '
        resources.ApplyResources(Me.Btn_TransQty, "Btn_TransQty")
        Me.Btn_TransQty.Name = "Btn_TransQty"
        Me.Btn_TransQty.UseVisualStyleBackColor = True
        '
        'txtP_Barcode
        '
        Me.txtP_Barcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtP_Barcode, "txtP_Barcode")
        Me.txtP_Barcode.Name = "txtP_Barcode"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Frm_TransQty
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Cmb_ToStoreQty)
        Me.Controls.Add(Me.txtP_Barcode)
        Me.Controls.Add(Me.Btn_TransQty)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me.txt_TransQty)
        Me.Controls.Add(Me.txtQtyStore)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.Cmb_FromStoreQty)
        Me.MaximizeBox = False
        Me.Name = "Frm_TransQty"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label94 As Label
    Friend WithEvents Cmb_FromStoreQty As ComboBox
    Friend WithEvents Cmb_ToStoreQty As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label93 As Label
    Friend WithEvents txtQtyStore As TextBox
    Friend WithEvents txt_TransQty As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Btn_TransQty As Button
    Friend WithEvents txtP_Barcode As TextBox
    Friend WithEvents Label3 As Label
End Class
