' Shows an error message in a form that closes itself after a count of timer ticks, and can open
' the product form prefilled with a barcode, behind a password when one is set. Callers set the
' public fields before the form loads, since Load reads ErrorMsg and AlowTooInsertOperation.
' Opening a child dialog raises the tick limit so the timer does not close this form meanwhile.
Imports System.Windows.Forms
Public Class frm_ErrorsPage
    ''' <summary>
    ''' Ticks counted so far, compared with opr on each tick.
    ''' </summary>
    Dim Secound As Integer = 0
    Public barcode As String
    Public opr As Integer = 3
    Public AlowTooInsertOperation As Boolean = False
    Public PWInsertOperation As Integer
    Public ErrorMsg As String
    Private Sub TimerClosePage_Tick(sender As Object, e As EventArgs) Handles TimerClosePage.Tick
        Secound += 1
        ' With opr at 3 the form closes on the third tick.
        If Secound = opr Or Secound > opr Then
            Me.Close()
        End If
    End Sub
    Private Sub frmErrorsPage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The buttons stay visible only when both the constructor's ShowBtn and this flag are
        ' True.
        If AlowTooInsertOperation = False Then
            Button1.Visible = False
            Button2.Visible = False
        End If

        lblErrorMsg.Text = ErrorMsg
        Button2.Focus()
    End Sub
    
    Private Sub lblErrorMsg_Click(sender As Object, e As EventArgs) Handles lblErrorMsg.Click

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Zero skips the password prompt.
        If PWInsertOperation = 0 Then
            Using frm As New frm_Products()
                frm.txtP_Barcode.Text = barcode
                ' Raising the limit to 150 ticks keeps the timer from closing this form while the
                ' dialog is open.
                opr = 150
                frm.ShowDialog()
            End Using
            Me.Close()
        Else
            Using frm As New frm_Password(False)
                opr = 150
                frm.ShowDialog()
                Dim returnval As String = frm.returnVlue.ToString
                If returnval <> 0 Then
                    ' Only a matching password opens the product form; a nonzero mismatch beeps,
                    ' shows a message and leaves this form open.
                    If returnval = PWInsertOperation Then
                        Using frmI As New frm_Products()
                            frmI.txtP_Barcode.Text = barcode
                            opr = 150
                            frmI.ShowDialog()
                        End Using
                        Me.Close()
                    Else
                        If InterfaceLanguage = InterfaceArabic Then
                            Console.Beep()
                            Console.Beep()
                            Console.Beep()
                            Console.Beep()
                            Console.Beep()
                        Else
                            Console.Beep()
                            Console.Beep()
                            Console.Beep()
                            Console.Beep()
                            Console.Beep()
                        End If
                        MsgBox(SharedFunction.ChangeMessages("Incorrectpasswordpleasetryagain"))
                    End If
                End If
                frm.Dispose()
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Runs before the caller sets AlowTooInsertOperation, so Load can still hide the buttons.
    ''' </summary>
    Public Sub New(ShowBtn As Boolean)
        InitializeComponent()
        Button1.Visible = ShowBtn
        Button2.Visible = ShowBtn
    End Sub
End Class
