<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_SMS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SMS))
        Me.lbl_Msg = New System.Windows.Forms.Label()
        Me.CB_SendMsgToCust = New System.Windows.Forms.CheckBox()
        Me.btn_Send = New System.Windows.Forms.Button()
        Me.txt_MsgText = New System.Windows.Forms.TextBox()
        Me.txt_Link = New System.Windows.Forms.TextBox()
        Me.lbl_Link = New System.Windows.Forms.Label()
        Me.lbl_SendTime = New System.Windows.Forms.Label()
        Me.lbl_Group = New System.Windows.Forms.Label()
        Me.Cmb_SubCat = New System.Windows.Forms.ComboBox()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.lbl_SendKey = New System.Windows.Forms.Label()
        Me.txt_KeyNo = New System.Windows.Forms.TextBox()
        Me.Msk_SendTime = New System.Windows.Forms.MaskedTextBox()
        Me.btn_SendSms = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Msg
        '
        resources.ApplyResources(Me.lbl_Msg, "lbl_Msg")
        Me.lbl_Msg.ImageKey = Global.QuaneTec.My.Resources.ArResources.Thursday
        Me.lbl_Msg.Name = "lbl_Msg"
        '
        'CB_SendMsgToCust
        '
        resources.ApplyResources(Me.CB_SendMsgToCust, "CB_SendMsgToCust")
        Me.CB_SendMsgToCust.ImageKey = Global.QuaneTec.My.Resources.ArResources.Thursday
        Me.CB_SendMsgToCust.Name = "CB_SendMsgToCust"
        Me.CB_SendMsgToCust.UseVisualStyleBackColor = True
        '
        'btn_Send
        '
        resources.ApplyResources(Me.btn_Send, "btn_Send")
        Me.btn_Send.ImageKey = Global.QuaneTec.My.Resources.ArResources.Thursday
        Me.btn_Send.Name = "btn_Send"
        Me.btn_Send.UseVisualStyleBackColor = True
        '
        'txt_MsgText
        '
        resources.ApplyResources(Me.txt_MsgText, "txt_MsgText")
        Me.txt_MsgText.Name = "txt_MsgText"
        '
        'txt_Link
        '
        resources.ApplyResources(Me.txt_Link, "txt_Link")
        Me.txt_Link.Name = "txt_Link"
        '
        'lbl_Link
        '
        resources.ApplyResources(Me.lbl_Link, "lbl_Link")
        Me.lbl_Link.ImageKey = Global.QuaneTec.My.Resources.ArResources.Thursday
        Me.lbl_Link.Name = "lbl_Link"
        '
        'lbl_SendTime
        '
        resources.ApplyResources(Me.lbl_SendTime, "lbl_SendTime")
        Me.lbl_SendTime.ImageKey = Global.QuaneTec.My.Resources.ArResources.Thursday
        Me.lbl_SendTime.Name = "lbl_SendTime"
        '
        'lbl_Group
        '
        resources.ApplyResources(Me.lbl_Group, "lbl_Group")
        Me.lbl_Group.ImageKey = Global.QuaneTec.My.Resources.ArResources.Thursday
        Me.lbl_Group.Name = "lbl_Group"
        '
        'Cmb_SubCat
        '
        resources.ApplyResources(Me.Cmb_SubCat, "Cmb_SubCat")
        Me.Cmb_SubCat.FormattingEnabled = True
        Me.Cmb_SubCat.Name = "Cmb_SubCat"
        '
        'btn_Save
        '
        resources.ApplyResources(Me.btn_Save, "btn_Save")
        Me.btn_Save.ImageKey = Global.QuaneTec.My.Resources.ArResources.Thursday
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.ImageKey = Global.QuaneTec.My.Resources.ArResources.Thursday
        resources.ApplyResources(Me.btn_Close, "btn_Close")
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'lbl_SendKey
        '
        resources.ApplyResources(Me.lbl_SendKey, "lbl_SendKey")
        Me.lbl_SendKey.ImageKey = Global.QuaneTec.My.Resources.ArResources.Thursday
        Me.lbl_SendKey.Name = "lbl_SendKey"
        '
        'txt_KeyNo
        '
        resources.ApplyResources(Me.txt_KeyNo, "txt_KeyNo")
        Me.txt_KeyNo.Name = "txt_KeyNo"
        '
        'Msk_SendTime
        '
        resources.ApplyResources(Me.Msk_SendTime, "Msk_SendTime")
        Me.Msk_SendTime.Name = "Msk_SendTime"
        Me.Msk_SendTime.ValidatingType = GetType(Date)
        '
        'btn_SendSms
        '
        Me.btn_SendSms.ImageKey = Global.QuaneTec.My.Resources.ArResources.Thursday
        resources.ApplyResources(Me.btn_SendSms, "btn_SendSms")
        Me.btn_SendSms.Name = "btn_SendSms"
        Me.btn_SendSms.UseVisualStyleBackColor = False
        '
        'Frm_SMS
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btn_SendSms)
        Me.Controls.Add(Me.Msk_SendTime)
        Me.Controls.Add(Me.Cmb_SubCat)
        Me.Controls.Add(Me.txt_KeyNo)
        Me.Controls.Add(Me.txt_Link)
        Me.Controls.Add(Me.txt_MsgText)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.btn_Send)
        Me.Controls.Add(Me.CB_SendMsgToCust)
        Me.Controls.Add(Me.lbl_SendKey)
        Me.Controls.Add(Me.lbl_Group)
        Me.Controls.Add(Me.lbl_SendTime)
        Me.Controls.Add(Me.lbl_Link)
        Me.Controls.Add(Me.lbl_Msg)
        Me.MaximizeBox = False
        Me.Name = "Frm_SMS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Msg As Label
    Friend WithEvents CB_SendMsgToCust As CheckBox
    Friend WithEvents btn_Send As Button
    Friend WithEvents txt_MsgText As TextBox
    Friend WithEvents txt_Link As TextBox
    Friend WithEvents lbl_Link As Label
    Friend WithEvents lbl_SendTime As Label
    Friend WithEvents lbl_Group As Label
    Friend WithEvents Cmb_SubCat As ComboBox
    Friend WithEvents btn_Save As Button
    Friend WithEvents btn_Close As Button
    Friend WithEvents lbl_SendKey As Label
    Friend WithEvents txt_KeyNo As TextBox
    Friend WithEvents Msk_SendTime As MaskedTextBox
    Friend WithEvents btn_SendSms As Button
End Class
