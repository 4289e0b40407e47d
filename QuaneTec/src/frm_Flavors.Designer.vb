<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Flavors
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Flavors))
        Me.txtPriceFlaver = New System.Windows.Forms.TextBox()
        Me.lbl_SubItemPrice = New System.Windows.Forms.Label()
        Me.lbl_SubItemName = New System.Windows.Forms.Label()
        Me.txtFlaver = New System.Windows.Forms.TextBox()
        Me.lblFlavValue = New System.Windows.Forms.Label()
        Me.lblNewName = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Maximum = New System.Windows.Forms.Label()
        Me.lbl_Required = New System.Windows.Forms.Label()
        Me.txtMaximum = New System.Windows.Forms.TextBox()
        Me.txtRequired = New System.Windows.Forms.TextBox()
        Me.btn_Exit1 = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_BranchD = New System.Windows.Forms.Label()
        Me.cmbBranches = New System.Windows.Forms.ComboBox()
        Me.lbl_RetTotal = New System.Windows.Forms.Label()
        Me.lbl_NameProduct = New System.Windows.Forms.Label()
        Me.PriceType = New System.Windows.Forms.Label()
        Me.flpFlavors = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.flpFlavors.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPriceFlaver
        '
        resources.ApplyResources(Me.txtPriceFlaver, "txtPriceFlaver")
        Me.txtPriceFlaver.Name = "txtPriceFlaver"
        '
        'lbl_SubItemPrice
        '
        resources.ApplyResources(Me.lbl_SubItemPrice, "lbl_SubItemPrice")
        Me.lbl_SubItemPrice.Name = "lbl_SubItemPrice"
        '
        'lbl_SubItemName
        '
        resources.ApplyResources(Me.lbl_SubItemName, "lbl_SubItemName")
        Me.lbl_SubItemName.Name = "lbl_SubItemName"
        '
        'txtFlaver
        '
        resources.ApplyResources(Me.txtFlaver, "txtFlaver")
        Me.txtFlaver.Name = "txtFlaver"
        '
        'lblFlavValue
        '
        resources.ApplyResources(Me.lblFlavValue, "lblFlavValue")
        Me.lblFlavValue.Name = "lblFlavValue"
        '
        'lblNewName
        '
        resources.ApplyResources(Me.lblNewName, "lblNewName")
        Me.lblNewName.Name = "lblNewName"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox1.Controls.Add(Me.lbl_Maximum)
        Me.GroupBox1.Controls.Add(Me.lbl_Required)
        Me.GroupBox1.Controls.Add(Me.txtMaximum)
        Me.GroupBox1.Controls.Add(Me.txtRequired)
        Me.GroupBox1.Controls.Add(Me.btn_Exit1)
        Me.GroupBox1.Controls.Add(Me.txtFlaver)
        Me.GroupBox1.Controls.Add(Me.btn_Save)
        Me.GroupBox1.Controls.Add(Me.lbl_BranchD)
        Me.GroupBox1.Controls.Add(Me.cmbBranches)
        Me.GroupBox1.Controls.Add(Me.txtPriceFlaver)
        Me.GroupBox1.Controls.Add(Me.lbl_SubItemPrice)
        Me.GroupBox1.Controls.Add(Me.lbl_SubItemName)
        Me.GroupBox1.Controls.Add(Me.lblFlavValue)
        Me.GroupBox1.Controls.Add(Me.lblNewName)
        Me.GroupBox1.Controls.Add(Me.lbl_RetTotal)
        Me.GroupBox1.Controls.Add(Me.lbl_NameProduct)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_Maximum
        '
        resources.ApplyResources(Me.lbl_Maximum, "lbl_Maximum")
        Me.lbl_Maximum.Name = "lbl_Maximum"
        '
        'lbl_Required
        '
        resources.ApplyResources(Me.lbl_Required, "lbl_Required")
        Me.lbl_Required.Name = "lbl_Required"
        '
        'txtMaximum
        '
        resources.ApplyResources(Me.txtMaximum, "txtMaximum")
        Me.txtMaximum.Name = "txtMaximum"
        '
        'txtRequired
        '
        resources.ApplyResources(Me.txtRequired, "txtRequired")
        Me.txtRequired.Name = "txtRequired"
        '
        'btn_Exit1
        '
        resources.ApplyResources(Me.btn_Exit1, "btn_Exit1")
        Me.btn_Exit1.BackColor = System.Drawing.Color.Crimson
        Me.btn_Exit1.Name = "btn_Exit1"
        Me.btn_Exit1.UseVisualStyleBackColor = False
        '
        'btn_Save
        '
        resources.ApplyResources(Me.btn_Save, "btn_Save")
        Me.btn_Save.BackColor = System.Drawing.Color.Green
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.UseVisualStyleBackColor = False
        '
        'lbl_BranchD
        '
        resources.ApplyResources(Me.lbl_BranchD, "lbl_BranchD")
        Me.lbl_BranchD.Name = "lbl_BranchD"
        '
        'cmbBranches
        '
        resources.ApplyResources(Me.cmbBranches, "cmbBranches")
        Me.cmbBranches.FormattingEnabled = True
        Me.cmbBranches.Name = "cmbBranches"
        '
        'lbl_RetTotal
        '
        resources.ApplyResources(Me.lbl_RetTotal, "lbl_RetTotal")
        Me.lbl_RetTotal.Name = "lbl_RetTotal"
        '
        'lbl_NameProduct
        '
        resources.ApplyResources(Me.lbl_NameProduct, "lbl_NameProduct")
        Me.lbl_NameProduct.Name = "lbl_NameProduct"
        '
        'PriceType
        '
        resources.ApplyResources(Me.PriceType, "PriceType")
        Me.PriceType.Name = "PriceType"
        '
        'flpFlavors
        '
        resources.ApplyResources(Me.flpFlavors, "flpFlavors")
        Me.flpFlavors.BackColor = System.Drawing.Color.White
        Me.flpFlavors.Controls.Add(Me.FlowLayoutPanel2)
        Me.flpFlavors.Name = "flpFlavors"
        '
        'FlowLayoutPanel2
        '
        resources.ApplyResources(Me.FlowLayoutPanel2, "FlowLayoutPanel2")
        Me.FlowLayoutPanel2.BackColor = System.Drawing.Color.Red
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'frm_Flavors
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.flpFlavors)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PriceType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Flavors"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.flpFlavors.ResumeLayout(False)
        Me.flpFlavors.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtPriceFlaver As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SubItemPrice As System.Windows.Forms.Label
    Friend WithEvents lbl_SubItemName As System.Windows.Forms.Label
    Friend WithEvents txtFlaver As System.Windows.Forms.TextBox
    Friend WithEvents lblFlavValue As System.Windows.Forms.Label
    Friend WithEvents lblNewName As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_RetTotal As System.Windows.Forms.Label
    Friend WithEvents lbl_NameProduct As System.Windows.Forms.Label
    Friend WithEvents PriceType As System.Windows.Forms.Label
    Friend WithEvents btn_Exit1 As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents lbl_BranchD As System.Windows.Forms.Label
    Friend WithEvents cmbBranches As System.Windows.Forms.ComboBox
    Friend WithEvents flpFlavors As FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lbl_Required As Label
    Friend WithEvents txtMaximum As TextBox
    Friend WithEvents txtRequired As TextBox
    Friend WithEvents lbl_Maximum As Label
End Class
