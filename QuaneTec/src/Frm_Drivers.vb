' Asks for a driver's password and reports whether it matches. Load binds the combo box to the
' driver list. Clicking the password box opens frm_Password and copies the entered value into it.
' Button1 looks up the selected ID and password for the current CompID and LocalBranchNo. A match
' sets IsCorrectPass and closes the form. No match beeps and shows an Arabic or English message,
' then leaves the form open for another try.
Imports POSBuissnes
Public Class Frm_Drivers
    Public Property IsCorrectPass As Boolean = False
    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        IsCorrectPass = False
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty password does nothing: no lookup and no message.
        If Me.txtPassword.Text.Length > 0 Then
            Dim dt As New DataTable
            dt = POSBuissnes.User.GetUserInformations_ByIDAndPassword(cmdUsersName.SelectedValue, Me.txtPassword.Text, CompID, LocalBranchNo).Tables(0)
            ' Zero rows means the ID and password pair did not match, so IsCorrectPass stays
            ' unchanged.
            If dt.Rows.Count < 1 Then
                Console.Beep()
                Console.Beep()
                Console.Beep()
                If InterfaceLanguage = InterfaceArabic Then
                    Dim frmMsg As New frm_Msg("كلمة سر خاطئة  " + Environment.NewLine + "حاول مرة اخرى", False, 0)
                    frmMsg.ShowDialog()
                Else
                    Dim frmMsg As New frm_Msg("Password is incorrect" + Environment.NewLine + "Please try again", False, 0)
                    frmMsg.ShowDialog()
                End If
            Else
                IsCorrectPass = True
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Frm_Drivers_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim obj As New Drivers
        Dim ds As DataSet = obj.GetDrivers()
        ' The combo box's SelectedValue is the driver ID, which Button1 passes to the lookup.
        cmdUsersName.ValueMember = "ID"
        cmdUsersName.DisplayMember = "DriverName"
        cmdUsersName.DataSource = ds.Tables(0)

    End Sub

    Private Sub txtPassword_Click(sender As Object, e As EventArgs) Handles txtPassword.Click

        ' The Using block disposes the dialog only after returnVlue has been read into the text
        ' box.
        Using frmPass As frm_Password = New frm_Password(False)
            frmPass.ShowDialog()
            Dim password As String
            password = frmPass.returnVlue
            Me.txtPassword.Text = password
        End Using
    End Sub
End Class
