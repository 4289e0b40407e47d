<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerCars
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomerCars))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cbNothingImage = New System.Windows.Forms.CheckBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.tbNote = New System.Windows.Forms.TextBox()
        Me.btnCamera = New System.Windows.Forms.Button()
        Me.imgCarImage = New System.Windows.Forms.PictureBox()
        Me.BtnLogo = New System.Windows.Forms.Button()
        Me.tbImagePath = New System.Windows.Forms.TextBox()
        Me.lnlblCustomerName = New System.Windows.Forms.LinkLabel()
        Me.lblCarOdometer = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExit = New System.Windows.Forms.ToolStripButton()
        Me.trCustomersCars = New System.Windows.Forms.TreeView()
        Me.cmbCustomerName = New System.Windows.Forms.ComboBox()
        Me.tbCarOdometer = New System.Windows.Forms.TextBox()
        Me.lblCarNumber = New System.Windows.Forms.Label()
        Me.tbCarNumber = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCarImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.cbNothingImage)
        Me.GroupBox1.Controls.Add(Me.lblNote)
        Me.GroupBox1.Controls.Add(Me.tbNote)
        Me.GroupBox1.Controls.Add(Me.btnCamera)
        Me.GroupBox1.Controls.Add(Me.imgCarImage)
        Me.GroupBox1.Controls.Add(Me.BtnLogo)
        Me.GroupBox1.Controls.Add(Me.tbImagePath)
        Me.GroupBox1.Controls.Add(Me.lnlblCustomerName)
        Me.GroupBox1.Controls.Add(Me.lblCarOdometer)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Controls.Add(Me.trCustomersCars)
        Me.GroupBox1.Controls.Add(Me.cmbCustomerName)
        Me.GroupBox1.Controls.Add(Me.tbCarOdometer)
        Me.GroupBox1.Controls.Add(Me.lblCarNumber)
        Me.GroupBox1.Controls.Add(Me.tbCarNumber)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'cbNothingImage
        '
        resources.ApplyResources(Me.cbNothingImage, "cbNothingImage")
        Me.cbNothingImage.Name = "cbNothingImage"
        Me.cbNothingImage.UseVisualStyleBackColor = True
        '
        'lblNote
        '
        resources.ApplyResources(Me.lblNote, "lblNote")
        Me.lblNote.Name = "lblNote"
        '
        'tbNote
        '
        resources.ApplyResources(Me.tbNote, "tbNote")
        Me.tbNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbNote.Name = "tbNote"
        '
        'btnCamera
        '
        resources.ApplyResources(Me.btnCamera, "btnCamera")
        Me.btnCamera.Name = "btnCamera"
        Me.btnCamera.UseVisualStyleBackColor = True
        '
        'imgCarImage
        '
        resources.ApplyResources(Me.imgCarImage, "imgCarImage")
        Me.imgCarImage.Name = "imgCarImage"
        Me.imgCarImage.TabStop = False
        '
        'BtnLogo
        '
        resources.ApplyResources(Me.BtnLogo, "BtnLogo")
        Me.BtnLogo.Name = "BtnLogo"
        Me.BtnLogo.UseVisualStyleBackColor = True
        '
        'tbImagePath
        '
        resources.ApplyResources(Me.tbImagePath, "tbImagePath")
        Me.tbImagePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbImagePath.Name = "tbImagePath"
        '
        'lnlblCustomerName
        '
        resources.ApplyResources(Me.lnlblCustomerName, "lnlblCustomerName")
        Me.lnlblCustomerName.Name = "lnlblCustomerName"
        Me.lnlblCustomerName.TabStop = True
        '
        'lblCarOdometer
        '
        resources.ApplyResources(Me.lblCarOdometer, "lblCarOdometer")
        Me.lblCarOdometer.Name = "lblCarOdometer"
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnUpdate, Me.ToolStripSeparator2, Me.btnDelete, Me.ToolStripSeparator3, Me.ToolStripSeparator4, Me.btnSave, Me.ToolStripSeparator5, Me.ToolStripSeparator6, Me.btnRefresh, Me.ToolStripSeparator7, Me.ToolStripSeparator8, Me.btnExit})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'btnNew
        '
        resources.ApplyResources(Me.btnNew, "btnNew")
        Me.btnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNew.Name = "btnNew"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'btnUpdate
        '
        resources.ApplyResources(Me.btnUpdate, "btnUpdate")
        Me.btnUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUpdate.Name = "btnUpdate"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Name = "btnDelete"
        '
        'ToolStripSeparator3
        '
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripSeparator4
        '
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Name = "btnSave"
        '
        'ToolStripSeparator5
        '
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripSeparator6
        '
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'btnRefresh
        '
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Name = "btnRefresh"
        '
        'ToolStripSeparator7
        '
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'ToolStripSeparator8
        '
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'btnExit
        '
        resources.ApplyResources(Me.btnExit, "btnExit")
        Me.btnExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExit.Name = "btnExit"
        '
        'trCustomersCars
        '
        resources.ApplyResources(Me.trCustomersCars, "trCustomersCars")
        Me.trCustomersCars.Name = "trCustomersCars"
        '
        'cmbCustomerName
        '
        resources.ApplyResources(Me.cmbCustomerName, "cmbCustomerName")
        Me.cmbCustomerName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCustomerName.FormattingEnabled = True
        Me.cmbCustomerName.Name = "cmbCustomerName"
        '
        'tbCarOdometer
        '
        resources.ApplyResources(Me.tbCarOdometer, "tbCarOdometer")
        Me.tbCarOdometer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCarOdometer.Name = "tbCarOdometer"
        '
        'lblCarNumber
        '
        resources.ApplyResources(Me.lblCarNumber, "lblCarNumber")
        Me.lblCarNumber.Name = "lblCarNumber"
        '
        'tbCarNumber
        '
        resources.ApplyResources(Me.tbCarNumber, "tbCarNumber")
        Me.tbCarNumber.BackColor = System.Drawing.Color.White
        Me.tbCarNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCarNumber.Name = "tbCarNumber"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Name = "Label7"
        '
        'frmCustomerCars
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCustomerCars"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCarImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents trCustomersCars As TreeView
    Friend WithEvents cmbCustomerName As ComboBox
    Friend WithEvents tbCarOdometer As TextBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btnNew As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents btnUpdate As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents btnDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents btnSave As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents btnRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents btnExit As ToolStripButton
    Friend WithEvents lblCarOdometer As Label
    Friend WithEvents lnlblCustomerName As LinkLabel
    Friend WithEvents imgCarImage As PictureBox
    Friend WithEvents BtnLogo As Button
    Friend WithEvents tbImagePath As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents lblCarNumber As Label
    Friend WithEvents tbCarNumber As TextBox
    Friend WithEvents lblNote As Label
    Friend WithEvents tbNote As TextBox
    Friend WithEvents btnCamera As Button
    Friend WithEvents cbNothingImage As CheckBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
End Class
