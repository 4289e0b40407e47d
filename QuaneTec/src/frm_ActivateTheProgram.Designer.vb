<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ActivateTheProgram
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ActivateTheProgram))
        Me.lbl_RemittanceCode = New System.Windows.Forms.Label()
        Me.lbl_ActivationCode = New System.Windows.Forms.Label()
        Me.txtRemittanceCode = New System.Windows.Forms.TextBox()
        Me.txtActivationCode = New System.Windows.Forms.TextBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.btn_Activate = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.Btn_OkActive = New System.Windows.Forms.Button()
        Me.lbl_MsgConnectDB = New System.Windows.Forms.Label()
        Me.lbl_PhoneNo = New System.Windows.Forms.Label()
        Me.Lbl_DuplicateInvoices = New System.Windows.Forms.Label()
        Me.lbl_txError = New System.Windows.Forms.Label()
        Me.lbl_ErrorNo = New System.Windows.Forms.Label()
        Me.lbl_StartWorkDate = New System.Windows.Forms.Label()
        Me.lbl_StartDate = New System.Windows.Forms.Label()
        Me.lbl_EndDateMaintanance = New System.Windows.Forms.Label()
        Me.lbl_MantananceDate = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_Exit1 = New System.Windows.Forms.Button()
        Me.btn_CopyActive = New System.Windows.Forms.Button()
        Me.btn_PasteActive = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_RemittanceCode
        '
        resources.ApplyResources(Me.lbl_RemittanceCode, "lbl_RemittanceCode")
        Me.lbl_RemittanceCode.Name = "lbl_RemittanceCode"
        '
        'lbl_ActivationCode
        '
        resources.ApplyResources(Me.lbl_ActivationCode, "lbl_ActivationCode")
        Me.lbl_ActivationCode.Name = "lbl_ActivationCode"
        '
        'txtRemittanceCode
        '
        resources.ApplyResources(Me.txtRemittanceCode, "txtRemittanceCode")
        Me.txtRemittanceCode.Name = "txtRemittanceCode"
        Me.txtRemittanceCode.ReadOnly = True
        Me.txtRemittanceCode.Tag = "رقم فيشة التحويل الخاصة بالبنك يجب ان تتكون من ارقام فقد "
        '
        'txtActivationCode
        '
        resources.ApplyResources(Me.txtActivationCode, "txtActivationCode")
        Me.txtActivationCode.Name = "txtActivationCode"
        Me.txtActivationCode.Tag = "كود التفعيل الخاص بتمديد فترة استخدام البرنامج"
        '
        'lblMessage
        '
        resources.ApplyResources(Me.lblMessage, "lblMessage")
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Name = "lblMessage"
        '
        'btn_Activate
        '
        resources.ApplyResources(Me.btn_Activate, "btn_Activate")
        Me.btn_Activate.Name = "btn_Activate"
        Me.btn_Activate.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        resources.ApplyResources(Me.btn_Close, "btn_Close")
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_OkActive
        '
        resources.ApplyResources(Me.Btn_OkActive, "Btn_OkActive")
        Me.Btn_OkActive.Name = "Btn_OkActive"
        Me.Btn_OkActive.UseVisualStyleBackColor = True
        '
        'lbl_MsgConnectDB
        '
        resources.ApplyResources(Me.lbl_MsgConnectDB, "lbl_MsgConnectDB")
        Me.lbl_MsgConnectDB.ForeColor = System.Drawing.Color.Black
        Me.lbl_MsgConnectDB.Name = "lbl_MsgConnectDB"
        '
        'lbl_PhoneNo
        '
        resources.ApplyResources(Me.lbl_PhoneNo, "lbl_PhoneNo")
        Me.lbl_PhoneNo.ForeColor = System.Drawing.Color.Black
        Me.lbl_PhoneNo.Name = "lbl_PhoneNo"
        '
        'Lbl_DuplicateInvoices
        '
        Me.Lbl_DuplicateInvoices.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.Lbl_DuplicateInvoices, "Lbl_DuplicateInvoices")
        Me.Lbl_DuplicateInvoices.Name = "Lbl_DuplicateInvoices"
        '
        'lbl_txError
        '
        resources.ApplyResources(Me.lbl_txError, "lbl_txError")
        Me.lbl_txError.ForeColor = System.Drawing.Color.Black
        Me.lbl_txError.Name = "lbl_txError"
        '
        'lbl_ErrorNo
        '
        resources.ApplyResources(Me.lbl_ErrorNo, "lbl_ErrorNo")
        Me.lbl_ErrorNo.ForeColor = System.Drawing.Color.Black
        Me.lbl_ErrorNo.Name = "lbl_ErrorNo"
        '
        'lbl_StartWorkDate
        '
        resources.ApplyResources(Me.lbl_StartWorkDate, "lbl_StartWorkDate")
        Me.lbl_StartWorkDate.ForeColor = System.Drawing.Color.Black
        Me.lbl_StartWorkDate.Name = "lbl_StartWorkDate"
        '
        'lbl_StartDate
        '
        resources.ApplyResources(Me.lbl_StartDate, "lbl_StartDate")
        Me.lbl_StartDate.ForeColor = System.Drawing.Color.Black
        Me.lbl_StartDate.Name = "lbl_StartDate"
        '
        'lbl_EndDateMaintanance
        '
        resources.ApplyResources(Me.lbl_EndDateMaintanance, "lbl_EndDateMaintanance")
        Me.lbl_EndDateMaintanance.ForeColor = System.Drawing.Color.Black
        Me.lbl_EndDateMaintanance.Name = "lbl_EndDateMaintanance"
        '
        'lbl_MantananceDate
        '
        resources.ApplyResources(Me.lbl_MantananceDate, "lbl_MantananceDate")
        Me.lbl_MantananceDate.ForeColor = System.Drawing.Color.Black
        Me.lbl_MantananceDate.Name = "lbl_MantananceDate"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Name = "Label3"
        '
        'btn_Exit1
        '
        resources.ApplyResources(Me.btn_Exit1, "btn_Exit1")
        Me.btn_Exit1.Name = "btn_Exit1"
        Me.btn_Exit1.UseVisualStyleBackColor = True
        '
        'btn_CopyActive
        '
        resources.ApplyResources(Me.btn_CopyActive, "btn_CopyActive")
        Me.btn_CopyActive.Name = "btn_CopyActive"
        Me.btn_CopyActive.UseVisualStyleBackColor = True
        '
        'btn_PasteActive
        '
        resources.ApplyResources(Me.btn_PasteActive, "btn_PasteActive")
        Me.btn_PasteActive.Name = "btn_PasteActive"
        Me.btn_PasteActive.UseVisualStyleBackColor = True
        '
        'frm_ActivateTheProgram
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.btn_CopyActive)
        Me.Controls.Add(Me.btn_PasteActive)
        Me.Controls.Add(Me.btn_Exit1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_MantananceDate)
        Me.Controls.Add(Me.lbl_StartDate)
        Me.Controls.Add(Me.lbl_EndDateMaintanance)
        Me.Controls.Add(Me.lbl_StartWorkDate)
        Me.Controls.Add(Me.lbl_ErrorNo)
        Me.Controls.Add(Me.Btn_OkActive)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Activate)
        Me.Controls.Add(Me.lbl_txError)
        Me.Controls.Add(Me.Lbl_DuplicateInvoices)
        Me.Controls.Add(Me.lbl_PhoneNo)
        Me.Controls.Add(Me.lbl_MsgConnectDB)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.txtActivationCode)
        Me.Controls.Add(Me.txtRemittanceCode)
        Me.Controls.Add(Me.lbl_ActivationCode)
        Me.Controls.Add(Me.lbl_RemittanceCode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_ActivateTheProgram"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_RemittanceCode As Label
    Friend WithEvents lbl_ActivationCode As Label
    Friend WithEvents txtRemittanceCode As TextBox
    Friend WithEvents txtActivationCode As TextBox
    Friend WithEvents lblMessage As Label
    Friend WithEvents btn_Activate As Button
    Friend WithEvents btn_Close As Button
    Friend WithEvents Btn_OkActive As Button
    Friend WithEvents lbl_MsgConnectDB As Label
    Friend WithEvents lbl_PhoneNo As Label
    Friend WithEvents Lbl_DuplicateInvoices As Label
    Friend WithEvents lbl_txError As Label
    Friend WithEvents lbl_ErrorNo As Label
    Friend WithEvents lbl_StartWorkDate As Label
    Friend WithEvents lbl_StartDate As Label
    Friend WithEvents lbl_EndDateMaintanance As Label
    Friend WithEvents lbl_MantananceDate As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btn_Exit1 As Button
    Friend WithEvents btn_CopyActive As Button
    Friend WithEvents btn_PasteActive As Button
End Class
