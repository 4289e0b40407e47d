Imports System.IO
''' <summary>
''' The database connection: the server, its sa password and the database are written to CS.txt
''' with the program's own encryption (as the setup wizard writes it), then the connection is
''' tried.
''' </summary>
Public Class frm_SetDatabaseConnection
    Public Sub New(ByVal FromSetup As Boolean)
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frmSetDatabaseConnection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        txtDBName.Text = My.Settings.dbName
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        If txtServerName.Text.Trim = "" Or txtDBName.Text.Trim = "" Then Exit Sub
        Dim myCs = "Data Source=" & txtServerName.Text.Trim & ";User Id=sa;Password=" & txtServerPassword.Text & ";Connect Timeout=45;Initial Catalog=" & txtDBName.Text.Trim & ";"
        File.WriteAllText(Directory.GetCurrentDirectory() & "\CS.txt", POSBuissnes.CSModule.EncrptMyCs(myCs))
        My.Settings.dbName = txtDBName.Text.Trim
        My.Settings.Save()
        Dim msg As New frm_Msg(ChangeMessages(If(POSBuissnes.TestConniction.TestSqlConn(), "SaveComplitedSuccesfully", "ConnectLinkedServer")), False, 0)
        msg.ShowDialog()
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
