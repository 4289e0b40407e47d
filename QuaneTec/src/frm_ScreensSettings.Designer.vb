<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ScreensSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ScreensSettings))
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GV_ScreensSettings = New System.Windows.Forms.DataGridView()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Col_ScreenNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_ScreenForm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ScreenDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ScreenPosX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ScreenPosY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Next = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Col_Prev = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Col_Position = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Col_Active = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_PointName = New System.Windows.Forms.DataGridViewComboBoxColumn()
        CType(Me.GV_ScreensSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GV_ScreensSettings
        '
        resources.ApplyResources(Me.GV_ScreensSettings, "GV_ScreensSettings")
        Me.GV_ScreensSettings.AllowUserToAddRows = False
        Me.GV_ScreensSettings.AllowUserToDeleteRows = False
        Me.GV_ScreensSettings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV_ScreensSettings.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_ScreenNo, Me.lbl_ScreenForm, Me.Col_ScreenDesc, Me.Col_ScreenPosX, Me.Col_ScreenPosY, Me.Col_Next, Me.Col_Prev, Me.Col_Position, Me.Col_Active, Me.Col_PointName})
        Me.GV_ScreensSettings.Name = "GV_ScreensSettings"
        Me.GV_ScreensSettings.ShowRowErrors = False
        '
        'Btn_Save
        '
        resources.ApplyResources(Me.Btn_Save, "Btn_Save")
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.GV_ScreensSettings, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Btn_Save, 0, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Col_ScreenNo
        '
        Me.Col_ScreenNo.DataPropertyName = "ScreenNo"
        resources.ApplyResources(Me.Col_ScreenNo, "Col_ScreenNo")
        Me.Col_ScreenNo.Name = "Col_ScreenNo"
        Me.Col_ScreenNo.ReadOnly = True
        '
        'lbl_ScreenForm
        '
        Me.lbl_ScreenForm.DataPropertyName = "ScreenForm"
        resources.ApplyResources(Me.lbl_ScreenForm, "lbl_ScreenForm")
        Me.lbl_ScreenForm.Name = "lbl_ScreenForm"
        '
        'Col_ScreenDesc
        '
        Me.Col_ScreenDesc.DataPropertyName = "ScreenDesc"
        resources.ApplyResources(Me.Col_ScreenDesc, "Col_ScreenDesc")
        Me.Col_ScreenDesc.Name = "Col_ScreenDesc"
        '
        'Col_ScreenPosX
        '
        Me.Col_ScreenPosX.DataPropertyName = "ScreenX"
        DataGridViewCellStyle17.Format = "N0"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.Col_ScreenPosX.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.Col_ScreenPosX, "Col_ScreenPosX")
        Me.Col_ScreenPosX.Name = "Col_ScreenPosX"
        '
        'Col_ScreenPosY
        '
        Me.Col_ScreenPosY.DataPropertyName = "ScreenY"
        DataGridViewCellStyle18.Format = "N0"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.Col_ScreenPosY.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.Col_ScreenPosY, "Col_ScreenPosY")
        Me.Col_ScreenPosY.Name = "Col_ScreenPosY"
        '
        'Col_Next
        '
        Me.Col_Next.DataPropertyName = "MoveNext"
        Me.Col_Next.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.Col_Next, "Col_Next")
        Me.Col_Next.Items.AddRange(New Object() {"", "Add", "Multiply", "NumLock", "MediaNextTrack", "MediaPlayPause", "Subtract", "Back", "Divide", "MediaPreviousTrack", "MediaStop", "VolumeDown", "VolumeUp", "NumPad0", "NumPad1", "NumPad2", "NumPad3", "NumPad4", "NumPad5", "NumPad6", "NumPad7", "NumPad8", "NumPad9", "Decimal", "Home"})
        Me.Col_Next.Name = "Col_Next"
        Me.Col_Next.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Col_Prev
        '
        Me.Col_Prev.DataPropertyName = "MovePrev"
        Me.Col_Prev.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.Col_Prev, "Col_Prev")
        Me.Col_Prev.Items.AddRange(New Object() {"", "Add", "Multiply", "NumLock", "MediaNextTrack", "MediaPlayPause", "VolumeUp", "Subtract", "Back", "Divide", "MediaPreviousTrack", "MediaStop", "VolumeDown", "NumPad0", "NumPad1", "NumPad2", "NumPad3", "NumPad4", "NumPad5", "NumPad6", "NumPad7", "NumPad8", "NumPad9", "Decimal", "Home"})
        Me.Col_Prev.Name = "Col_Prev"
        Me.Col_Prev.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Col_Position
        '
        Me.Col_Position.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.Col_Position, "Col_Position")
        Me.Col_Position.Items.AddRange(New Object() {"", "Add", "Multiply", "NumLock", "MediaNextTrack", "MediaPlayPause", "Subtract", "Back", "Divide", "MediaPreviousTrack", "MediaStop", "VolumeDown", "VolumeUp", "NumPad0", "NumPad1", "NumPad2", "NumPad3", "NumPad4", "NumPad5", "NumPad6", "NumPad7", "NumPad8", "NumPad9", "Decimal", "Home"})
        Me.Col_Position.Name = "Col_Position"
        '
        'Col_Active
        '
        Me.Col_Active.DataPropertyName = "ScreenActive"
        resources.ApplyResources(Me.Col_Active, "Col_Active")
        Me.Col_Active.Name = "Col_Active"
        '
        'Col_PointName
        '
        resources.ApplyResources(Me.Col_PointName, "Col_PointName")
        Me.Col_PointName.Name = "Col_PointName"
        '
        'frm_ScreensSettings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_ScreensSettings"
        CType(Me.GV_ScreensSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GV_ScreensSettings As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Col_ScreenNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_ScreenForm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ScreenDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ScreenPosX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ScreenPosY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Next As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Col_Prev As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Col_Position As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Col_Active As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col_PointName As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
