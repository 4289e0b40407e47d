''' <summary>
''' Returns a two-way choice: btnInv sets No, btnPrintA4 sets Yes, and setting DialogResult closes
''' the form when it is shown through ShowDialog.
''' </summary>
Public Class Frm_InvPrinting
    ''' <summary>
    ''' Despite its name, this handler is wired to btnInv.Click.
    ''' </summary>
    Private Sub btnPrivew_Click(sender As Object, e As EventArgs) Handles btnInv.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnPrintA4_Click(sender As Object, e As EventArgs) Handles btnPrintA4.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub Frm_InvPrinting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        Me.Location = New Point(300, 250)
        Me.Size = New Size(253, 158)

    End Sub


End Class
