''' <summary>
''' A keypad dialog that checks a masked numeric password for a waiter chosen from a combo box
''' before letting the caller go on. The digit buttons build the entry in the ok text box, and
''' Backspace trims it. On load, the combo box is filled with the branch's waiters and can be locked
''' to a preset waiter through selectCom. Done looks up the chosen waiter's delete-items password
''' and compares the entry with it and with modGame.PasswordDeleteItems. A match sets returnVlueStr
''' and the shared variables, then closes the form; the Cancel field tells the caller whether the
''' user backed out instead.
''' </summary>
Public Class frm_KeypadTabelSetNo
    ''' <summary>
    ''' Load resets this to 0 and the cancel button sets it to 1. A successful Done leaves it at 0,
    ''' so the caller can read it after the form closes.
    ''' </summary>
    Public Cancel As Integer = 0
    Public oklength As Integer = 8
    Public selectCom As Integer = 0
    Public Quantity As Double
    Public returnVlue As Double
    Public returnVlueStr As String
    ''' <summary>
    ''' ChangeLayoutLanguage runs before InitializeComponent, so whatever it sets is already in
    ''' place when the controls are created.
    ''' </summary>
    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub button1_Click(sender As Object, e As EventArgs) Handles button1.Click
        ' Digits are refused once the entry reaches oklength characters; with the default of 8, a
        ' ninth press is ignored.
        If ok.Text.Length < oklength Then
            ok.Text &= "1"
        End If
    End Sub

    Private Sub button2_Click(sender As Object, e As EventArgs) Handles button2.Click
        If ok.Text.Length < oklength Then
            ok.Text &= "2"
        End If
    End Sub

    Private Sub button3_Click(sender As Object, e As EventArgs) Handles button3.Click
        If ok.Text.Length < oklength Then
            ok.Text &= "3"
        End If
    End Sub

    Private Sub button4_Click(sender As Object, e As EventArgs) Handles button4.Click
        If ok.Text.Length < oklength Then
            ok.Text &= "4"
        End If
    End Sub

    Private Sub button5_Click(sender As Object, e As EventArgs) Handles button5.Click
        If ok.Text.Length < oklength Then
            ok.Text &= "5"
        End If
    End Sub

    Private Sub button6_Click(sender As Object, e As EventArgs) Handles button6.Click
        If ok.Text.Length < oklength Then
            ok.Text &= "6"
        End If
    End Sub

    Private Sub button7_Click(sender As Object, e As EventArgs) Handles button7.Click
        If ok.Text.Length < oklength Then
            ok.Text &= "7"
        End If
    End Sub

    Private Sub button8_Click(sender As Object, e As EventArgs) Handles button8.Click
        If ok.Text.Length < oklength Then
            ok.Text &= "8"
        End If
    End Sub

    Private Sub button9_Click(sender As Object, e As EventArgs) Handles button9.Click
        If ok.Text.Length < oklength Then
            ok.Text &= "9"
        End If
    End Sub

    Private Sub button0_Click(sender As Object, e As EventArgs) Handles button0.Click
        ' A leading zero is refused: pressing 0 on an empty entry does nothing, so pressing 0 then
        ' 5 gives "5", not "05".
        If ok.Text.Length < oklength Then
            If (ok.Text.Length = 0) Then
            Else
                ok.Text &= "0"
            End If
        End If
    End Sub

    Private Sub Backspace_Click(sender As Object, e As EventArgs) Handles Btn_Backspace.Click
        ' Does nothing on an empty entry, so Substring never gets a negative length.
        If ok.Text.Length <> 0 Then ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
    End Sub

    Private Sub buttonc_Click(sender As Object, e As EventArgs)
        If ok.Text = "0." Then ok.Text = ""
        If ok.Text.Length <> 0 Then ok.Text = ok.Text.Substring(0, ok.Text.Length - 1)
    End Sub

    Private Sub ok_TextChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub Button10_Click_1(sender As Object, e As EventArgs)
        Close()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles done.Click
        If ok.Text.Length > 0 Then

            Dim BllUser As New POSBuissnes.User
            Dim userPermissions As DataSet
            BllUser.UserID = variables.WaterID
            ' With no waiter selected, Done returns without closing, and the user can pick one and
            ' try again.
            If cmdCashier.SelectedValue Is Nothing Then Exit Sub
            userPermissions = POSBuissnes.User.GetUserPermissionInformations_ByID(cmdCashier.SelectedValue, variables.CompID, variables.LocalBranchNo)
            ' Expects at least one row back for the selected waiter; an empty result exits silently.
            If userPermissions Is Nothing OrElse userPermissions.Tables.Count = 0 OrElse userPermissions.Tables(0).Rows.Count = 0 Then Exit Sub
            Dim Password = userPermissions.Tables(0).Rows(0).Item("PasswordDeleteItems").ToString
            ' The entry passes if it matches either the waiter's own password or the global
            ' password. Any other entry returns silently and keeps the form open.
            If Password = ok.Text Or modGame.PasswordDeleteItems = ok.Text Then
            Else
                Exit Sub
            End If

            ' On both passing paths, returnVlueStr ends up holding the waiter's stored password. A
            ' match with the global password copies Password, and a match with the waiter's own
            ' password copies the same text.
            If modGame.PasswordDeleteItems = ok.Text Then
                returnVlueStr = Password
            Else
                returnVlueStr = ok.Text
            End If
            ' These shared values change only after a password matches; cancelling or failing
            ' leaves them as they were.
            variables.TabelSetNo = 5
            variables.WaterID = cmdCashier.SelectedValue
            Close()

        End If
    End Sub

    Sub frmKeypad(nNewValue As Integer, ByRef isValid As Boolean)
        ' Always reports the value as valid, whatever nNewValue holds.
        isValid = True
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs)
        If ok.Text.Length < oklength Then
            If (ok.Text = "") Then ok.Text = "0."
            If (ok.Text.Contains(".")) Then
            Else
                ok.Text &= "."
            End If
        End If
    End Sub

    Private Sub ok_TextChanged_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub frmKeypadQuantity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cancel = 0
        ' Masks the entry so the typed password shows as asterisks.
        ok.UseSystemPasswordChar = True
        ok.PasswordChar = "*"

        Dim DTC As New DataTable
        Dim DR As DataRow
        DTC = New DataTable
        ' The combo box binds to the waiter table, showing User_Full_Name and returning Users_ID
        ' as SelectedValue, which Done uses for the permission lookup.
        DTC = POSBuissnes.User.GetAll_Waiters(variables.LocalBranchNo, variables.CompID).Tables(0)
        DR = DTC.NewRow

        cmdCashier.DataSource = DTC

        cmdCashier.DisplayMember = "User_Full_Name"
        cmdCashier.ValueMember = "Users_ID"
        ' When the caller sets selectCom before showing the form, that waiter is preselected and
        ' the combo box is locked, so only the password can be entered.
        If selectCom <> 0 Then
            cmdCashier.SelectedValue = selectCom
            cmdCashier.Enabled = False
        Else
            cmdCashier.Enabled = True
        End If


        SharedFunction.ChangeLanguage(Me)

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        Me.Cancel = 1
        Me.Close()
    End Sub

    Private Sub cmdCashier_Click(sender As Object, e As EventArgs) Handles cmdCashier.Click
        ' Opens the list on any click on the combo box, not just on its arrow.
        cmdCashier.DroppedDown = True
    End Sub

    Private Sub cmdCashier_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmdCashier.SelectedIndexChanged
    End Sub
End Class
