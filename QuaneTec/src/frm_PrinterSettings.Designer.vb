<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PrinterSettings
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PrinterSettings))
		Me.btnPrint = New System.Windows.Forms.Button()
		Me.btnPrivew = New System.Windows.Forms.Button()
		Me.BtnPrintByInvNo = New System.Windows.Forms.Button()
		Me.BtnCryByInvNo = New System.Windows.Forms.Button()
		Me.GB_ByDate = New System.Windows.Forms.GroupBox()
		Me.GB_ByInvNo = New System.Windows.Forms.GroupBox()
		Me.GB_ByDateReturn = New System.Windows.Forms.GroupBox()
		Me.btnPrivewReturn = New System.Windows.Forms.Button()
		Me.btnPrintReturn = New System.Windows.Forms.Button()
		Me.GB_ByDate.SuspendLayout()
		Me.GB_ByInvNo.SuspendLayout()
		Me.GB_ByDateReturn.SuspendLayout()
		Me.SuspendLayout()
		'
		'btnPrint
		'
		Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
		resources.ApplyResources(Me.btnPrint, "btnPrint")
		Me.btnPrint.Name = "btnPrint"
		Me.btnPrint.UseVisualStyleBackColor = False
		'
		'btnPrivew
		'
		Me.btnPrivew.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.btnPrivew.BackgroundImage = My.Resources.Resources.report
		resources.ApplyResources(Me.btnPrivew, "btnPrivew")
		Me.btnPrivew.Name = "btnPrivew"
		Me.btnPrivew.UseVisualStyleBackColor = False
		'
		'BtnPrintByInvNo
		'
		Me.BtnPrintByInvNo.BackColor = System.Drawing.SystemColors.ButtonHighlight
		resources.ApplyResources(Me.BtnPrintByInvNo, "BtnPrintByInvNo")
		Me.BtnPrintByInvNo.Name = "BtnPrintByInvNo"
		Me.BtnPrintByInvNo.UseVisualStyleBackColor = False
		'
		'BtnCryByInvNo
		'
		Me.BtnCryByInvNo.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.BtnCryByInvNo.BackgroundImage = My.Resources.Resources.report
		resources.ApplyResources(Me.BtnCryByInvNo, "BtnCryByInvNo")
		Me.BtnCryByInvNo.Name = "BtnCryByInvNo"
		Me.BtnCryByInvNo.UseVisualStyleBackColor = False
		'
		'GB_ByDate
		'
		Me.GB_ByDate.Controls.Add(Me.btnPrivew)
		Me.GB_ByDate.Controls.Add(Me.btnPrint)
		resources.ApplyResources(Me.GB_ByDate, "GB_ByDate")
		Me.GB_ByDate.ForeColor = System.Drawing.Color.Black
		Me.GB_ByDate.Name = "GB_ByDate"
		Me.GB_ByDate.TabStop = False
		'
		'GB_ByInvNo
		'
		Me.GB_ByInvNo.Controls.Add(Me.GB_ByDateReturn)
		Me.GB_ByInvNo.Controls.Add(Me.BtnCryByInvNo)
		Me.GB_ByInvNo.Controls.Add(Me.BtnPrintByInvNo)
		resources.ApplyResources(Me.GB_ByInvNo, "GB_ByInvNo")
		Me.GB_ByInvNo.ForeColor = System.Drawing.Color.Black
		Me.GB_ByInvNo.Name = "GB_ByInvNo"
		Me.GB_ByInvNo.TabStop = False
		'
		'GB_ByDateReturn
		'
		Me.GB_ByDateReturn.Controls.Add(Me.btnPrivewReturn)
		Me.GB_ByDateReturn.Controls.Add(Me.btnPrintReturn)
		resources.ApplyResources(Me.GB_ByDateReturn, "GB_ByDateReturn")
		Me.GB_ByDateReturn.Name = "GB_ByDateReturn"
		Me.GB_ByDateReturn.TabStop = False
		'
		'btnPrivewReturn
		'
		Me.btnPrivewReturn.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.btnPrivewReturn.BackgroundImage = My.Resources.Resources.report
		resources.ApplyResources(Me.btnPrivewReturn, "btnPrivewReturn")
		Me.btnPrivewReturn.Name = "btnPrivewReturn"
		Me.btnPrivewReturn.UseVisualStyleBackColor = False
		'
		'btnPrintReturn
		'
		Me.btnPrintReturn.BackColor = System.Drawing.SystemColors.ButtonHighlight
		resources.ApplyResources(Me.btnPrintReturn, "btnPrintReturn")
		Me.btnPrintReturn.Name = "btnPrintReturn"
		Me.btnPrintReturn.UseVisualStyleBackColor = False
		'
		'frm_PrinterSettings
		'
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.Controls.Add(Me.GB_ByInvNo)
		Me.Controls.Add(Me.GB_ByDate)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "frm_PrinterSettings"
		Me.GB_ByDate.ResumeLayout(False)
		Me.GB_ByInvNo.ResumeLayout(False)
		Me.GB_ByDateReturn.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

	Friend WithEvents btnPrint As Button
	Friend WithEvents btnPrivew As Button
	Friend WithEvents BtnPrintByInvNo As Button
	Friend WithEvents BtnCryByInvNo As Button
	Friend WithEvents GB_ByDate As GroupBox
	Friend WithEvents GB_ByInvNo As GroupBox
	Friend WithEvents GB_ByDateReturn As GroupBox
	Friend WithEvents btnPrintReturn As Button
	Friend WithEvents btnPrivewReturn As Button
End Class
