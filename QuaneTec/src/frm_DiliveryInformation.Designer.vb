<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_DiliveryInformation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_DiliveryInformation))
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.lbl_ArriveTime = New System.Windows.Forms.Label()
        Me.lbl_ArriveDate = New System.Windows.Forms.Label()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.CuName = New System.Windows.Forms.TextBox()
        Me.PhoneNO = New System.Windows.Forms.TextBox()
        Me.lbl_CustName = New System.Windows.Forms.Label()
        Me.lbl_Phone = New System.Windows.Forms.Label()
        Me.txtAdress = New System.Windows.Forms.TextBox()
        Me.lbl_Address = New System.Windows.Forms.Label()
        Me.txtInssur = New System.Windows.Forms.TextBox()
        Me.lbl_Insurance = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.lbl_Note = New System.Windows.Forms.Label()
        Me.lbl_Phone2 = New System.Windows.Forms.Label()
        Me.txtPhone2 = New System.Windows.Forms.TextBox()
        Me.Lb_CID = New System.Windows.Forms.Label()
        Me.lbl_BranchCallCenter = New System.Windows.Forms.Label()
        Me.cmbBranchCallCenter = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Name = "DateTimePicker1"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        resources.ApplyResources(Me.DateTimePicker2, "DateTimePicker2")
        Me.DateTimePicker2.Name = "DateTimePicker2"
        '
        'lbl_ArriveTime
        '
        Me.lbl_ArriveTime.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.lbl_ArriveTime, "lbl_ArriveTime")
        Me.lbl_ArriveTime.Name = "lbl_ArriveTime"
        '
        'lbl_ArriveDate
        '
        Me.lbl_ArriveDate.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.lbl_ArriveDate, "lbl_ArriveDate")
        Me.lbl_ArriveDate.Name = "lbl_ArriveDate"
        '
        'Btn_Save
        '
        Me.Btn_Save.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.Btn_Save, "Btn_Save")
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'CuName
        '
        Me.CuName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.CuName, "CuName")
        Me.CuName.Name = "CuName"
        '
        'PhoneNO
        '
        Me.PhoneNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PhoneNO, "PhoneNO")
        Me.PhoneNO.Name = "PhoneNO"
        '
        'lbl_CustName
        '
        Me.lbl_CustName.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.lbl_CustName, "lbl_CustName")
        Me.lbl_CustName.Name = "lbl_CustName"
        '
        'lbl_Phone
        '
        Me.lbl_Phone.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.lbl_Phone, "lbl_Phone")
        Me.lbl_Phone.Name = "lbl_Phone"
        '
        'txtAdress
        '
        Me.txtAdress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAdress, "txtAdress")
        Me.txtAdress.Name = "txtAdress"
        '
        'lbl_Address
        '
        Me.lbl_Address.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.lbl_Address, "lbl_Address")
        Me.lbl_Address.Name = "lbl_Address"
        '
        'txtInssur
        '
        Me.txtInssur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtInssur, "txtInssur")
        Me.txtInssur.Name = "txtInssur"
        '
        'lbl_Insurance
        '
        Me.lbl_Insurance.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.lbl_Insurance, "lbl_Insurance")
        Me.lbl_Insurance.Name = "lbl_Insurance"
        '
        'txtNote
        '
        Me.txtNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNote, "txtNote")
        Me.txtNote.Name = "txtNote"
        '
        'lbl_Note
        '
        Me.lbl_Note.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.lbl_Note, "lbl_Note")
        Me.lbl_Note.Name = "lbl_Note"
        '
        'lbl_Phone2
        '
        Me.lbl_Phone2.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.lbl_Phone2, "lbl_Phone2")
        Me.lbl_Phone2.Name = "lbl_Phone2"
        '
        'txtPhone2
        '
        Me.txtPhone2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPhone2, "txtPhone2")
        Me.txtPhone2.Name = "txtPhone2"
        '
        'Lb_CID
        '
        Me.Lb_CID.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.Lb_CID, "Lb_CID")
        Me.Lb_CID.Name = "Lb_CID"
        '
        'lbl_BranchCallCenter
        '
        Me.lbl_BranchCallCenter.ImageKey = My.Resources.ArResources.CreditSup
        resources.ApplyResources(Me.lbl_BranchCallCenter, "lbl_BranchCallCenter")
        Me.lbl_BranchCallCenter.Name = "lbl_BranchCallCenter"
        '
        'cmbBranchCallCenter
        '
        Me.cmbBranchCallCenter.FormattingEnabled = True
        resources.ApplyResources(Me.cmbBranchCallCenter, "cmbBranchCallCenter")
        Me.cmbBranchCallCenter.Name = "cmbBranchCallCenter"
        '
        'frm_DiliveryInformation
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbBranchCallCenter)
        Me.Controls.Add(Me.lbl_BranchCallCenter)
        Me.Controls.Add(Me.Lb_CID)
        Me.Controls.Add(Me.lbl_Phone2)
        Me.Controls.Add(Me.txtPhone2)
        Me.Controls.Add(Me.lbl_Note)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lbl_Insurance)
        Me.Controls.Add(Me.txtInssur)
        Me.Controls.Add(Me.lbl_Address)
        Me.Controls.Add(Me.txtAdress)
        Me.Controls.Add(Me.lbl_Phone)
        Me.Controls.Add(Me.lbl_CustName)
        Me.Controls.Add(Me.PhoneNO)
        Me.Controls.Add(Me.CuName)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.lbl_ArriveDate)
        Me.Controls.Add(Me.lbl_ArriveTime)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_DiliveryInformation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents lbl_ArriveTime As Label
    Friend WithEvents lbl_ArriveDate As Label
    Friend WithEvents Btn_Save As Button
    Friend WithEvents CuName As TextBox
    Friend WithEvents PhoneNO As TextBox
    Friend WithEvents lbl_CustName As Label
    Friend WithEvents lbl_Phone As Label
    Friend WithEvents txtAdress As TextBox
    Friend WithEvents lbl_Address As Label
    Friend WithEvents txtInssur As TextBox
    Friend WithEvents lbl_Insurance As Label
    Friend WithEvents txtNote As TextBox
    Friend WithEvents lbl_Note As Label
    Friend WithEvents lbl_Phone2 As Label
    Friend WithEvents txtPhone2 As TextBox
    Friend WithEvents Lb_CID As Label
    Friend WithEvents lbl_BranchCallCenter As Label
    Friend WithEvents cmbBranchCallCenter As ComboBox
End Class
