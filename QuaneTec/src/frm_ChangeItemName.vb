''' <summary>
''' Acts as a dialog for editing a name: the caller sets ItemName, the form shows it on load and
''' opens the Windows on-screen keyboard, and confirming writes the edited text back with an OK
''' result. The oskProcess field holds the keyboard process for the whole form. The keyboard button
''' toggles it, and both the confirm and cancel paths end it and release it.
''' </summary>
Public Class frm_ChangeItemName


    ''' <summary>
    ''' Serves as the initial text on load and the result the caller reads after OK.
    ''' </summary>
    Public Property ItemName As String = ""
    Private oskProcess As Process

    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        ItemName = txt_ItemName.Text
        If oskProcess IsNot Nothing Then
            Try
                If Not oskProcess.HasExited Then
                    ' Kill can throw if the process exits after the HasExited check, so the error
                    ' is ignored and cleanup still runs.
                    oskProcess.Kill()
                End If
            Catch ex As Exception
            End Try
            oskProcess.Close()
            oskProcess = Nothing
        End If

        DialogResult = DialogResult.OK
        Close()
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If oskProcess IsNot Nothing Then
            Try
                If Not oskProcess.HasExited Then
                    oskProcess.Kill()
                End If
            Catch ex As Exception
            End Try
            oskProcess.Close()
            oskProcess = Nothing
        End If

        ' Under ShowDialog, setting DialogResult closes the form itself.
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frm_ChangeItemName_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt_ItemName.Text = ItemName
        ' At first load oskProcess is Nothing, so this toggle always starts the keyboard.
        btn_KeyBoard1_Click(sender, e)
        txt_ItemName.SelectAll()
        txt_ItemName.Focus()
        txt_ItemName.Select()
    End Sub

    Private Sub btn_KeyBoard1_Click(sender As Object, e As EventArgs) Handles btn_KeyBoard1.Click
        ' Starts a new keyboard when none is running; otherwise stops the running one.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            ' Only close the previous process if it has exited
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If

            ' Start the on-screen keyboard
            oskProcess = Process.Start("osk")
            txt_ItemName.SelectAll()
            txt_ItemName.Focus()
        Else
            ' Close the on-screen keyboard if it's already open
            If oskProcess IsNot Nothing Then
                Try
                    If Not oskProcess.HasExited Then
                        oskProcess.Kill()
                    End If
                Catch ex As Exception
                End Try

                oskProcess.Close()
                oskProcess = Nothing
            End If
        End If
    End Sub

End Class
