' Windows Forms screen where one button loads customers from ClsCustomer into the grid and another
' posts the entered customer fields, showing the reply in a message box.
Imports System.Data
Imports System.Windows.Forms
Imports System.Net.WebRequestMethods
Imports System.Security.Policy

Public Class Form1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim cls As New ClsCustomer()
        Dim dt As DataTable = cls.GetCustomer(txt_api_key.Text.Trim(), "-1")
        ' Binding the returned table replaces whatever the grid showed before.
        DataGridView1.DataSource = dt
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim cls As New ClsCustomer()

        ' Only the address and API key are trimmed; the customer fields are sent exactly as typed.
        Dim answer As Object = cls.POSTCustomer(txt_HttpApi.Text.Trim(), txt_api_key.Text.Trim(), txt_FirstName.Text, txt_LastName.Text, txt_Email.Text, txt_PhoneNo.Text, txt_Password.Text)
        MessageBox.Show(answer.ToString())


    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
