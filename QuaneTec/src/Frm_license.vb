''' <summary>
''' Displays translated license conditions: on load it localizes the form, fills the label from a
''' message lookup, and sets a fixed title.
''' </summary>
Public Class Frm_license
    Private Sub Frm_license_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        lbl_linces.Text = ChangeMessages("OurConditions")
        ' Assigned after ChangeLanguage, so this title is the one shown.
        Text = "MASS POS"
    End Sub
    ''' <summary>
    ''' Handles btn_Ok's click.
    ''' </summary>
    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click
        Me.Close()
    End Sub

    Private Sub lbl_linces_Click(sender As Object, e As EventArgs) Handles lbl_linces.Click

    End Sub
End Class
