' Records or changes the opening cash amount for a chosen sales point on today's or tomorrow's
' date. Oper tracks whether a value is already stored: 1 makes Save insert through SaveBeginValue,
' 2 makes it update through ModifyBeginValue. Every lookup through GetBeginValue resets Oper. Load
' fills the point list, shows today's date, loads any stored value, then opens the on-screen
' keyboard. The date buttons and the point list re-run the lookup, so Oper always matches the
' shown date and point.
Imports POSBuissnes.BeginValue
Imports System.Windows.Forms
Public Class frm_BeginCash

    ''' <summary>
    ''' 1 means no stored value was found for the current date and point; 2 means one was found.
    ''' </summary>
    Dim Oper As Integer = 1
    ''' <summary>
    ''' Kept so the keyboard button reuses a running keyboard rather than starting another one.
    ''' </summary>
    Private oskProcess As Process 'To Using KeyBoard


    Public Sub New()
        ' Runs before InitializeComponent, so the language layout is chosen before the controls
        ' are created.
        ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmBeginCash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Chanege Languauge
        ChangeLanguage(Me)
        cmdPoints.DataSource = POSBuissnes.SalesReportMaker.dtAllPointInformation()
        cmdPoints.ValueMember = "Point_ID"


        If InterfaceLanguage = InterfaceArabic Then
            cmdPoints.DisplayMember = "Point_AName"
        Else
            cmdPoints.DisplayMember = "Point_EName"
        End If

        lbl_Date2.Text = Now.Date.ToShortDateString
        Try
            ' The date is passed as the label's short date text, so lookups and saves key on the
            ' same string.
            Dim BoeginValue As DataTable = POSBuissnes.BeginValue.GetBeginValue(lbl_Date2.Text, cmdPoints.SelectedValue)
            If BoeginValue.Rows.Count > 0 Then
                txtCashValue.Text = BoeginValue.Rows(0).Item("CashValue").ToString
                Oper = 2
            End If
        Catch ex As Exception
            ' If the lookup throws, Load returns before the keyboard is launched.
            Exit Sub
        End Try

        'To run keyboard
        btn_KeyBoard1_Click(sender, e)
    End Sub

    Private Sub btnPurchase_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        If Oper = 1 Then

            Dim Ret As Integer
            ' Val reads only the leading number and gives 0 for non-numeric text. For example,
            ' "12.5abc" saves 12.5. A return of 0 means success.
            Ret = POSBuissnes.BeginValue.SaveBeginValue(lbl_Date2.Text, Val(txtCashValue.Text), cmdPoints.SelectedValue)

            If Ret = 0 Then
                Dim msg = New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), False, 0)
                msg.ShowDialog()
            Else
                Dim msg = New frm_Msg(ChangeMessages("SaveFail"), False, 0)
                msg.ShowDialog()
                ' On failure Oper is left as it was and the value is not reloaded.
                Exit Sub
            End If

        Else

            'Update Value
            Dim Ret_a As Integer
            Ret_a = POSBuissnes.BeginValue.ModifyBeginValue(lbl_Date2.Text, Val(txtCashValue.Text), cmdPoints.SelectedValue)
            If Ret_a = 0 Then
                Dim msg = New frm_Msg(ChangeMessages("SaveComplitedSuccesfully"), False, 0)
                msg.ShowDialog()
            Else
                Dim msg = New frm_Msg(ChangeMessages("SaveFail"), False, 0)
                msg.ShowDialog()
                Exit Sub
            End If
        End If

        Try
            ' Reloads after a successful save, so Oper becomes 2 and the next save updates instead
            ' of inserting again.
            Dim BoeginValue As DataTable = POSBuissnes.BeginValue.GetBeginValue(lbl_Date2.Text, cmdPoints.SelectedValue)
            If BoeginValue.Rows.Count > 0 Then
                txtCashValue.Text = BoeginValue.Rows(0).Item("CashValue").ToString
                Oper = 2
            End If
        Catch ex As Exception
        End Try


    End Sub

    Private Sub DateTomoro_CheckedChanged(sender As Object, e As EventArgs) Handles RB_DateTomorow.CheckedChanged
        lbl_Date2.Text = Now.Date().AddDays(1).Date.ToShortDateString
        ' Reuses the point handler to reload the value and Oper for the new date.
        cmdPoints_SelectionChangeCommitted(sender, e)

    End Sub

    Private Sub DateNow_CheckedChanged(sender As Object, e As EventArgs) Handles RB_DateNow.CheckedChanged
        lbl_Date2.Text = Now.Date().Date.ToShortDateString
        cmdPoints_SelectionChangeCommitted(sender, e)

    End Sub

    Private Sub frmBeginCash_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    Private Sub cmdPoints_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdPoints.SelectionChangeCommitted

        Try
            Dim BoeginValue As DataTable = POSBuissnes.BeginValue.GetBeginValue(lbl_Date2.Text, cmdPoints.SelectedValue)
            If BoeginValue.Rows.Count > 0 Then
                txtCashValue.Text = BoeginValue.Rows(0).Item("CashValue").ToString
                Oper = 2
            Else
                ' Nothing is stored for this date and point, so the box is cleared and the next
                ' save inserts.
                txtCashValue.Text = ""
                Oper = 1
            End If
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub


    Private Sub btn_KeyBoard1_Click(sender As Object, e As EventArgs) Handles btn_KeyBoard1.Click
        ' Starts a keyboard only if none was started or the last one has exited.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            ' Release the process that has already exited
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                ' Frees the exited process's handle before the field is replaced.
                oskProcess.Close()
            End If
            oskProcess = Process.Start("osk")
        End If
    End Sub

End Class
