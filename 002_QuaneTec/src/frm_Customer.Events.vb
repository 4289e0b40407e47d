Partial Public Class frm_Customer
    ''' <summary>
    ''' Load points SharedModule at the call center's branch; closing the card resets those values,
    ''' as the branch copy does after itself, so they don't stay set for later calls.
    ''' </summary>
    Private Sub frmCustomer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        POSDataAccess.SharedModule.BranchIPAddress = ""
        POSDataAccess.SharedModule.BranchDBName = ""
        POSDataAccess.SharedModule.BranchPass = ""
    End Sub

    ''' <summary>
    ''' Runs on every repaint (a customer chosen in the tree repaints the form): focus goes to the
    ''' phone box while it is empty and to the name box after it, as Load places it.
    ''' </summary>
    Private Sub frmCustomer_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If txtCustPhone.Text = "" Then
            txtCustPhone.Focus()
        Else
            txtCustName.Focus()
        End If
    End Sub
End Class
