' Asks for a reservation number and checks it against the reservation tables before accepting it.
' The box accepts only digits and Backspace. Enter acts like Done and Escape closes the form. When
' a matching reservation exists, the number goes into nR_ID, IsDoneAndSave is set and the form
' closes; otherwise a message is shown and the form stays open.
Imports System.IO
Imports System.Windows.Forms
Imports ValroNex
Imports POSBuissnes
Public Class frm_SearchReservationByID
    Private mypath As New DirectoryInfo(System.IO.Path.Combine(Environment.CurrentDirectory, ".."))
    Dim oInvoice As Invoice

    Public sCustomerName As String
    Public nCustomerID As Integer

    Public Sub New(Optional ConditionText As String = "")
        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Public IsDoneAndSave As Boolean = False

    Private Sub frmCustomerName_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        oInvoice = New Invoice()

        Try
            btn_Done.BackgroundImage = Image.FromFile(mypath.FullName & "\Images\Done.png")

        Catch ex As Exception

        End Try

        Try
            btn_Exit1.BackgroundImage = Image.FromFile(mypath.FullName & "\Images\Exist.png")

        Catch ex As Exception

        End Try

        SharedFunction.ChangeLanguage(Me)
    End Sub
    Private Sub btnNewCustomer_Click(sender As Object, e As EventArgs)
        Using frmcust As New frm_Customer(False, False)
            frmcust.CloseWhenSave = True
            frmcust.ShowDialog()
            If frmcust.isDoneAndSave Then

            End If
        End Using
    End Sub
    Public nR_ID As Integer

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btn_Done.Click

        ' An empty box does nothing, so Done or Enter with no number leaves the form open.
        If tbRID.Text.Length > 0 Then
            Dim dtable As DataTable = ReservationTables.Get_ReservationTableInformation(tbRID.Text)
            If dtable.Rows.Count > 0 Then

                ' Set only when at least one reservation row matched; the text is converted to an
                ' Integer for the caller.
                nR_ID = tbRID.Text
                IsDoneAndSave = True
                Me.Close()
            Else
                Using frmReturn As New frm_Msg(ChangeMessages("NumberOfTabelNotCorrect"), False, 0)
                    frmReturn.ShowDialog()
                End Using
            End If
        End If
    End Sub
    Private Sub cmdCustumerName_Leave(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Rejects a key by setting Handled, which keeps the character out of the box. Only codes above
    ''' Start (47) and up to Last (57) pass, the digits 0 to 9: for example '5' (53) passes and '.'
    ''' (46) is rejected.
    ''' </summary>
    Sub numeric_(txt As TextBox, e As System.Windows.Forms.KeyPressEventArgs)
        'this function make numeric TextBox

        Dim Start As Integer = 47
        Dim Last As Integer = Asc("9")

        If Start = 45 Then

            If txt.Text.Contains(".") Then
                Start = 47
            End If

        End If


        Dim intchar As Short
        Dim chr As Char
        chr = e.KeyChar
        intchar = Asc(chr)

        ' Backspace (8) is tested first because it is below Start and would otherwise be rejected,
        ' making deletion impossible.
        If intchar = Keys.Back Then
            intchar = Keys.Back
        ElseIf intchar <= Start Or intchar > Last Then
            intchar = 0
        End If

        If intchar = 0 Then e.Handled = True


    End Sub

    Private Sub tbRID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbRID.KeyPress
        numeric_(tbRID, e)
    End Sub

    Private Sub tbRID_KeyUp(sender As Object, e As KeyEventArgs) Handles tbRID.KeyUp
        ' Enter runs the same lookup as the Done button, and Escape closes the form, so the box
        ' works without the mouse.
        If e.KeyCode = Keys.Enter Then
            btnDone_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            btnExist_Click(sender, e)
        End If
    End Sub

    Private Sub btnExist_Click(sender As Object, e As EventArgs) Handles btn_Exit1.Click
        Me.Close()
    End Sub

    Private Sub frm_SearchReservationByID_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus is set on Shown, once the form is visible, so typing goes straight into the number
        ' box.
        tbRID.Focus()
    End Sub
End Class
