' Backs part of the user form: colour pickers that store a colour as its ARGB integer in a text
' box, the Windows on-screen keyboard, password boxes cleaned up by GetPass on Enter, the
' user-group tree, and clearing or disabling tab contents. The keyboard routines share the
' oskProcess field, so one keyboard process is tracked at a time, and UnVisibleKeyBoard's reset
' lets VisibleKeyboard start another.
Imports APIProject
Imports System.Data.OleDb
Imports System.Diagnostics
Imports Newtonsoft.Json
Imports ValroNex
Imports POSBuissnes
Imports System.Drawing.Printing
Imports QuaneTec.frm_User
Imports QuariLia
Imports POSDataAccess
Imports System.Management

Partial Public Class frm_User
    Inherits System.Windows.Forms.Form

    Enum ValidType
        Number = 1
        Srt = 2
        Dob = 3
    End Enum

    Private Sub btn_CaptnNameColor_Click(sender As Object, e As EventArgs) Handles btn_CaptnNameColor.Click

        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Dim selectedColor As Color = ColorDialog1.Color
            ' The signed ARGB Integer is stored as text and painted as the box's back colour; for
            ' example, opaque red becomes -65536.
            txt_CaptnNameColor.Text = selectedColor.ToArgb()
            txt_CaptnNameColor.BackColor = Color.FromArgb(selectedColor.ToArgb())
            txt_CaptnNameColor.ForeColor = Color.Transparent
        End If
    End Sub
    Private Sub btn_BackgrondHold_Click(sender As Object, e As EventArgs) Handles btn_BackgrondHold.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Dim selectedColor As Color = ColorDialog1.Color
            txt_BackgrondHold.Text = selectedColor.ToArgb()
            txt_BackgrondHold.BackColor = Color.FromArgb(selectedColor.ToArgb())
            txt_BackgrondHold.ForeColor = Color.Transparent
        End If
    End Sub
    Private Sub brtn_Keyboard1_Click(sender As Object, e As EventArgs) Handles btn_Keyboard1.Click

        ' A keyboard starts only when none is tracked or the tracked one has exited, so repeated
        ' clicks don't launch a second copy.
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                ' Close the previous process before starting a new one
                oskProcess.Close()
            End If

            oskProcess = Process.Start("osk")
        End If

    End Sub
    ''' <summary>
    ''' Uses the same start logic as the keyboard button, but can be called from code.
    ''' </summary>
    Private Sub VisibleKeyboard()
        ' Check if the on-screen keyboard process is already started or has exited
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            If oskProcess IsNot Nothing AndAlso oskProcess.HasExited Then
                ' Close the previous process before starting a new one
                oskProcess.Close()
            End If

            oskProcess = Process.Start("osk")
        End If


    End Sub
    Private Sub UnVisibleKeyBoard()
        ' Close the on-screen keyboard process if it is running
        If oskProcess IsNot Nothing Then
            ' Kill can throw if the process already ended, so its errors are swallowed; Close and
            ' the reset to Nothing still run, so the next start creates a fresh process.
            Try
                oskProcess.Kill()
            Catch ex As Exception
            End Try

            oskProcess.Close()
            oskProcess = Nothing
        End If

    End Sub
    Private Sub txtClearItems_TextChanged(sender As Object, e As EventArgs) Handles txtClearItems.TextChanged

    End Sub

    Private Sub txtChangeSalePrice_TextChanged(sender As Object, e As EventArgs) Handles txtChangeSalePrice.TextChanged

    End Sub
    ''' <summary>
    ''' Returns Pwd unchanged unless it is longer than 15 characters and has at least two ^
    ''' separators. In that case it keeps only the part before the first ^, with every % and
    ''' uppercase B removed. For example, %B12345^NAME^XYZ (16 chars) yields 12345, while
    ''' %B1234^NAME^XYZ (15 chars) stays as typed.
    ''' </summary>
    Private Function GetPass(TxtLength As Integer, Pwd As String)
        Dim Password As String = Pwd
        Dim Splt() As String
        Splt = Pwd.Split("^")
        If TxtLength > 15 And Splt.Length > 2 Then
            Password = Splt(0).Replace("%", "")
            Password = Password.Replace("B", "")
        End If
        Return Password
    End Function
    Private Sub txtChangePrice_TextChanged(sender As Object, e As EventArgs) Handles txtChangePrice.TextChanged

    End Sub


    Private Sub txtReturnProductPassword_TextChanged(sender As Object, e As EventArgs) Handles txtReturnProductPassword.TextChanged

    End Sub

    Private Sub txtDeleteItemOfGrid_TextChanged(sender As Object, e As EventArgs) Handles txtDeleteItemOfGrid.TextChanged

    End Sub


    Private Sub txtChangeSalePrice_KeyDown(sender As Object, e As KeyEventArgs) Handles txtChangeSalePrice.KeyDown

        ' On Enter, the box's own text is replaced by GetPass's result, so a long ^-separated
        ' entry collapses to its cleaned first field; the password boxes below repeat this.
        If e.KeyCode = Keys.Enter Then
            txtChangeSalePrice.Text = GetPass(txtChangeSalePrice.Text.Length, txtChangeSalePrice.Text)
        End If
    End Sub

    Private Sub txtChangePrice_KeyDown(sender As Object, e As KeyEventArgs) Handles txtChangePrice.KeyDown

        If e.KeyCode = Keys.Enter Then
            txtChangePrice.Text = GetPass(txtChangePrice.Text.Length, txtChangePrice.Text)
        End If
    End Sub

    Private Sub txtReturnProductPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles txtReturnProductPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtReturnProductPassword.Text = GetPass(txtReturnProductPassword.Text.Length, txtReturnProductPassword.Text)
        End If
    End Sub

    Private Sub txtDeleteItemOfGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDeleteItemOfGrid.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDeleteItemOfGrid.Text = GetPass(txtDeleteItemOfGrid.Text.Length, txtDeleteItemOfGrid.Text)
        End If
    End Sub
    Private Sub txtClearItems_KeyDown(sender As Object, e As KeyEventArgs) Handles txtClearItems.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtClearItems.Text = GetPass(txtClearItems.Text.Length, txtClearItems.Text)
        End If
    End Sub

    Private Sub HideTabPage(ByVal tabPage As TabPage)
        ' Removing the page hides it and also drops it from the TabPages loops in ClearComponetns
        ' and DisableControls.
        TabControl1.TabPages.Remove(tabPage)
    End Sub

    Private Sub Load_TreeUsers()
        ' One node per user group (Tag = group ID), holding its active users (Tag = user ID).
        TreeUser.Nodes.Clear()
        ' Groups and users are both filtered by CompID and the branch selected in cmbBranches, so
        ' the tree reflects only that branch until it is reloaded.
        Dim dtGroup As DataTable = User.dtGetUserGroup(CompID, cmbBranches.SelectedValue)
        For Each gRow As DataRow In dtGroup.Rows
            Dim aNode0 As New TreeNode(gRow(IIf(InterfaceLanguage = InterfaceArabic, "UserGroup_ADesc", "UserGroup_EDesc")).ToString)
            aNode0.Tag = gRow("UserGroup_ID").ToString
            For Each uRow As DataRow In User.dtGetUsersByGroup(gRow("UserGroup_ID"), CompID, cmbBranches.SelectedValue).Rows
                Dim aNode As New TreeNode(uRow("User_Full_Name").ToString)
                aNode.Tag = uRow("Users_ID").ToString
                aNode0.Nodes.Add(aNode)
            Next
            TreeUser.Nodes.Add(aNode0)
            aNode0.ForeColor = Color.Red
        Next
    End Sub

    Private Sub ClearComponetns()
        For Each page As TabPage In TabControl1.TabPages
            ClearControls(page)
        Next
    End Sub

    ''' <summary>
    ''' Recurses through nested containers: text boxes are emptied, and check boxes other than
    ''' CB_PasswordsShow and cmbPassShow are unchecked. Any other control is searched for children,
    ''' so boxes inside panels are cleared too.
    ''' </summary>
    Private Sub ClearControls(ByVal parent As Control)
        For Each c As Control In parent.Controls
            If TypeOf c Is TextBox Then
                c.Text = ""
            ElseIf TypeOf c Is CheckBox AndAlso c IsNot CB_PasswordsShow AndAlso c IsNot cmbPassShow Then
                CType(c, CheckBox).Checked = False
            Else
                ClearControls(c)
            End If
        Next
    End Sub

    Private Sub DisableControls()
        For Each page As TabPage In TabControl1.TabPages
            ' Only the direct children of each page are disabled; WinForms treats a disabled
            ' container's children as disabled, so nested controls become unusable without being
            ' visited.
            For Each c As Control In page.Controls
                c.Enabled = False
            Next
        Next
    End Sub

End Class
