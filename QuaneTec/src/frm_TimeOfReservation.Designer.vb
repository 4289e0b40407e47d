<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TimeOfReservation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TimeOfReservation))
        Me.btn30 = New System.Windows.Forms.Button()
        Me.btn60 = New System.Windows.Forms.Button()
        Me.btn90 = New System.Windows.Forms.Button()
        Me.btn120 = New System.Windows.Forms.Button()
        Me.btn_OpenTime = New System.Windows.Forms.Button()
        Me.btn_Back = New System.Windows.Forms.Button()
        Me.cmdTime = New System.Windows.Forms.ComboBox()
        Me.lbl_Time = New System.Windows.Forms.Label()
        Me.Btn_Done = New System.Windows.Forms.Button()
        Me.lblTextMessage = New System.Windows.Forms.Label()
        Me.TimerOfCallFunction = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'btn30
        '
        resources.ApplyResources(Me.btn30, "btn30")
        Me.btn30.ImageKey = ""
        Me.btn30.Name = "btn30"
        Me.btn30.UseVisualStyleBackColor = True
        '
        'btn60
        '
        resources.ApplyResources(Me.btn60, "btn60")
        Me.btn60.ImageKey = ""
        Me.btn60.Name = "btn60"
        Me.btn60.UseVisualStyleBackColor = True
        '
        'btn90
        '
        resources.ApplyResources(Me.btn90, "btn90")
        Me.btn90.ImageKey = ""
        Me.btn90.Name = "btn90"
        Me.btn90.UseVisualStyleBackColor = True
        '
        'btn120
        '
        resources.ApplyResources(Me.btn120, "btn120")
        Me.btn120.ImageKey = ""
        Me.btn120.Name = "btn120"
        Me.btn120.UseVisualStyleBackColor = True
        '
        'btn_OpenTime
        '
        resources.ApplyResources(Me.btn_OpenTime, "btn_OpenTime")
        Me.btn_OpenTime.ImageKey = ""
        Me.btn_OpenTime.Name = "btn_OpenTime"
        Me.btn_OpenTime.UseVisualStyleBackColor = True
        '
        'btn_Back
        '
        resources.ApplyResources(Me.btn_Back, "btn_Back")
        Me.btn_Back.ImageKey = ""
        Me.btn_Back.Name = "btn_Back"
        Me.btn_Back.UseVisualStyleBackColor = True
        '
        'cmdTime
        '
        resources.ApplyResources(Me.cmdTime, "cmdTime")
        Me.cmdTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmdTime.FormattingEnabled = True
        Me.cmdTime.Items.AddRange(New Object() {resources.GetString("cmdTime.Items"), resources.GetString("cmdTime.Items1"), resources.GetString("cmdTime.Items2"), resources.GetString("cmdTime.Items3"), resources.GetString("cmdTime.Items4"), resources.GetString("cmdTime.Items5"), resources.GetString("cmdTime.Items6"), resources.GetString("cmdTime.Items7"), resources.GetString("cmdTime.Items8"), resources.GetString("cmdTime.Items9"), resources.GetString("cmdTime.Items10"), resources.GetString("cmdTime.Items11"), resources.GetString("cmdTime.Items12"), resources.GetString("cmdTime.Items13"), resources.GetString("cmdTime.Items14"), resources.GetString("cmdTime.Items15"), resources.GetString("cmdTime.Items16"), resources.GetString("cmdTime.Items17"), resources.GetString("cmdTime.Items18"), resources.GetString("cmdTime.Items19"), resources.GetString("cmdTime.Items20"), resources.GetString("cmdTime.Items21"), resources.GetString("cmdTime.Items22"), resources.GetString("cmdTime.Items23"), resources.GetString("cmdTime.Items24")})
        Me.cmdTime.Name = "cmdTime"
        '
        'lbl_Time
        '
        resources.ApplyResources(Me.lbl_Time, "lbl_Time")
        Me.lbl_Time.ImageKey = ""
        Me.lbl_Time.Name = "lbl_Time"
        '
        'Btn_Done
        '
        resources.ApplyResources(Me.Btn_Done, "Btn_Done")
        Me.Btn_Done.ImageKey = ""
        Me.Btn_Done.Name = "Btn_Done"
        Me.Btn_Done.UseVisualStyleBackColor = True
        '
        'lblTextMessage
        '
        resources.ApplyResources(Me.lblTextMessage, "lblTextMessage")
        Me.lblTextMessage.ForeColor = System.Drawing.Color.Red
        Me.lblTextMessage.ImageKey = ""
        Me.lblTextMessage.Name = "lblTextMessage"
        '
        'TimerOfCallFunction
        '
        Me.TimerOfCallFunction.Interval = 2000
        '
        'frm_TimeOfReservation
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblTextMessage)
        Me.Controls.Add(Me.Btn_Done)
        Me.Controls.Add(Me.lbl_Time)
        Me.Controls.Add(Me.cmdTime)
        Me.Controls.Add(Me.btn_Back)
        Me.Controls.Add(Me.btn_OpenTime)
        Me.Controls.Add(Me.btn120)
        Me.Controls.Add(Me.btn90)
        Me.Controls.Add(Me.btn60)
        Me.Controls.Add(Me.btn30)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_TimeOfReservation"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn30 As Button
    Friend WithEvents btn60 As Button
    Friend WithEvents btn90 As Button
    Friend WithEvents btn120 As Button
    Friend WithEvents btn_OpenTime As Button
    Friend WithEvents btn_Back As Button
    Friend WithEvents cmdTime As ComboBox
    Friend WithEvents lbl_Time As Label
    Friend WithEvents Btn_Done As Button
    Friend WithEvents lblTextMessage As Label
    Friend WithEvents TimerOfCallFunction As Timer
End Class
