<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Currency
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Currency))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TreeCurrency = New System.Windows.Forms.TreeView()
        Me.lbl_CurrencyLocal = New System.Windows.Forms.Label()
        Me.txtCurrValue = New System.Windows.Forms.TextBox()
        Me.lbl_CurrencyValue = New System.Windows.Forms.Label()
        Me.txtCurrCode = New System.Windows.Forms.TextBox()
        Me.lbl_CurencyNo = New System.Windows.Forms.Label()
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
        Me.btn_StripExit = New System.Windows.Forms.ToolStripButton()
        Me.lbl_CarrencySymbol = New System.Windows.Forms.Label()
        Me.txtCurrName = New System.Windows.Forms.TextBox()
        Me.lbl_CurrencyName = New System.Windows.Forms.Label()
        Me.txtCurrID = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TreeCurrency)
        Me.GroupBox1.Controls.Add(Me.lbl_CurrencyLocal)
        Me.GroupBox1.Controls.Add(Me.txtCurrValue)
        Me.GroupBox1.Controls.Add(Me.lbl_CurrencyValue)
        Me.GroupBox1.Controls.Add(Me.txtCurrCode)
        Me.GroupBox1.Controls.Add(Me.lbl_CurencyNo)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.lbl_CarrencySymbol)
        Me.GroupBox1.Controls.Add(Me.txtCurrName)
        Me.GroupBox1.Controls.Add(Me.lbl_CurrencyName)
        Me.GroupBox1.Controls.Add(Me.txtCurrID)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TreeCurrency
        '
        resources.ApplyResources(Me.TreeCurrency, "TreeCurrency")
        Me.TreeCurrency.Name = "TreeCurrency"
        '
        'lbl_CurrencyLocal
        '
        resources.ApplyResources(Me.lbl_CurrencyLocal, "lbl_CurrencyLocal")
        Me.lbl_CurrencyLocal.Name = "lbl_CurrencyLocal"
        '
        'txtCurrValue
        '
        Me.txtCurrValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCurrValue, "txtCurrValue")
        Me.txtCurrValue.Name = "txtCurrValue"
        '
        'lbl_CurrencyValue
        '
        resources.ApplyResources(Me.lbl_CurrencyValue, "lbl_CurrencyValue")
        Me.lbl_CurrencyValue.Name = "lbl_CurrencyValue"
        '
        'txtCurrCode
        '
        Me.txtCurrCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCurrCode, "txtCurrCode")
        Me.txtCurrCode.Name = "txtCurrCode"
        '
        'lbl_CurencyNo
        '
        resources.ApplyResources(Me.lbl_CurencyNo, "lbl_CurencyNo")
        Me.lbl_CurencyNo.Name = "lbl_CurencyNo"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_StripNew, Me.ToolStripSeparator1, Me.btn_StripUpdate, Me.ToolStripSeparator2, Me.btn_StripDelete, Me.ToolStripSeparator4, Me.btn_StripSave, Me.ToolStripSeparator6, Me.btn_StripRefresh, Me.ToolStripSeparator8, Me.btn_StripExit})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btn_StripNew
        '
        Me.btn_StripNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripNew, "btn_StripNew")
        Me.btn_StripNew.Name = "btn_StripNew"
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
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'btn_StripDelete
        '
        Me.btn_StripDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripDelete, "btn_StripDelete")
        Me.btn_StripDelete.Name = "btn_StripDelete"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'btn_StripSave
        '
        Me.btn_StripSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripSave, "btn_StripSave")
        Me.btn_StripSave.Name = "btn_StripSave"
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
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'btn_StripExit
        '
        Me.btn_StripExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.btn_StripExit, "btn_StripExit")
        Me.btn_StripExit.Name = "btn_StripExit"
        '
        'lbl_CarrencySymbol
        '
        resources.ApplyResources(Me.lbl_CarrencySymbol, "lbl_CarrencySymbol")
        Me.lbl_CarrencySymbol.Name = "lbl_CarrencySymbol"
        '
        'txtCurrName
        '
        Me.txtCurrName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCurrName, "txtCurrName")
        Me.txtCurrName.Name = "txtCurrName"
        '
        'lbl_CurrencyName
        '
        resources.ApplyResources(Me.lbl_CurrencyName, "lbl_CurrencyName")
        Me.lbl_CurrencyName.Name = "lbl_CurrencyName"
        '
        'txtCurrID
        '
        Me.txtCurrID.BackColor = System.Drawing.Color.White
        Me.txtCurrID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCurrID, "txtCurrID")
        Me.txtCurrID.Name = "txtCurrID"
        Me.txtCurrID.ReadOnly = True
        '
        'frm_Currency
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_Currency"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TreeCurrency As System.Windows.Forms.TreeView
    Friend WithEvents lbl_CurrencyLocal As System.Windows.Forms.Label
    Friend WithEvents txtCurrValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CurrencyValue As System.Windows.Forms.Label
    Friend WithEvents txtCurrCode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CurencyNo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_StripNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_StripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbl_CarrencySymbol As System.Windows.Forms.Label
    Friend WithEvents txtCurrName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CurrencyName As System.Windows.Forms.Label
    Friend WithEvents txtCurrID As System.Windows.Forms.TextBox
End Class
