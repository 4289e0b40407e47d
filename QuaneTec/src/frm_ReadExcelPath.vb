''' <summary>
''' Asks the user for an Excel file path and hands it back through PathExcel after the form closes.
''' The Read button accepts the typed text only if it lacks "..." and names an existing file, and
''' then closes. Otherwise it shows a localized message and stays open. Cancel closes without
''' touching the stored path.
''' </summary>
Public Class frm_ReadExcelPath
#Region " Variables & Properties "
    Private _PathExcel As String
    Public Property PathExcel As String
        Get
            Return _PathExcel
        End Get
        Set(value As String)
            _PathExcel = value
        End Set
    End Property
#End Region

#Region " Sub New & Form Events "

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region


    ''' <summary>
    ''' The stored path is left as it was, so the caller cannot tell Cancel apart from an earlier
    ''' value by PathExcel alone.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub btn_Read_Click(sender As Object, e As EventArgs) Handles btn_Read.Click
        ' Text containing "..." anywhere is rejected outright, without any file check.
        If txtPathFile.Text.Contains("...") = False Then
            ' The path is stored before the existence check, so a rejected but "..."-free entry
            ' still stays in PathExcel.
            _PathExcel = txtPathFile.Text
            If CheckFileExists(_PathExcel) Then
                Me.Close()
            Else
                ShowMessage("NoFilePath")
            End If
            Return
        End If
        ShowMessage("NoFilePath")
    End Sub

    Private Sub ShowMessage(MsgText As String)
        Using msg1 As New frm_Msg(SharedFunction.ChangeMessages(MsgText), 0, 0)
            msg1.ShowDialog()
        End Using
    End Sub

    Private Function CheckFileExists(PathFile As String) As Boolean
        ' Check if the file exists
        If System.IO.File.Exists(PathFile) Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
