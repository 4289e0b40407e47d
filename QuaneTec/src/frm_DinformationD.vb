''' <summary>
''' Shows the name held in variables.Cname in a label when the form loads.
''' </summary>
Public Class frm_DinformationD
    Private Sub lbName_Click(sender As Object, e As EventArgs) Handles lbName.Click

    End Sub

    Private Sub frmDinformationD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbName.Text = variables.Cname
    End Sub
End Class
