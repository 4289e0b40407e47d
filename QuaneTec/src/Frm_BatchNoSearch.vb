' A dialog that looks up integration records by batch number and transaction number, lists them in
' a grid, and shows the selected invoice's signature decoded from its report data. When shown, a
' caller-preset Inv_No fills both search boxes from that invoice's master record and runs the same
' search. The search, clicks, arrow keys and double-click all keep Inv_No, Reference_Id and
' Inv_NoIntegration matched to the chosen row. Double-click marks the choice and closes; any other
' close resets Inv_No to 0, so after the dialog a caller reads 0 as no choice.
Imports POSBuissnes
Imports System.Data
Imports System.IO

Public Class Frm_BatchNoSearch
    ''' <summary>
    ''' Nothing until the first search, which is why the KeyUp handler checks it before reading the
    ''' grid.
    ''' </summary>
    Dim dtBatchNo As DataTable
    ''' <summary>
    ''' Public so the caller can preset it before showing the dialog and read the chosen invoice
    ''' afterwards; 0 means none.
    ''' </summary>
    Public Inv_No As Integer = 0
    Dim PrintReportIntegration As Boolean = False
    Public TransDateTime As Date
    Dim Reference_Id As String = ""
    Dim Inv_NoIntegration As String = ""
    ''' <summary>
    ''' Set only by the double-click handler and read by FormClosed to decide whether Inv_No
    ''' survives the close.
    ''' </summary>
    Dim gvMassclick As Boolean = False

    ''' <summary>
    ''' The parameter has no declared type, so it is Object and is converted to Boolean on
    ''' assignment; True, or any nonzero number, enables printing.
    ''' </summary>
    Public Sub New(ByVal _PrintReportIntegration)

        'Add any initialization after the InitializeComponent() call.
        InitializeComponent()
        PrintReportIntegration = _PrintReportIntegration
    End Sub
    Private Sub btn_search_Click(sender As Object, e As EventArgs) Handles btn_Search.Click
        SearchInv()
    End Sub

    Private Sub SearchInv()

        ' Val reads the leading number of the batch text, so "12abc" searches batch 12 and
        ' non-numeric text searches 0.
        dtBatchNo = POSBuissnes.MassIntegration.GetAllMasterIntegration_ByBranchNo(Val(txtBatchNo.Text.Trim), txtTransNo.Text.Trim())
        gvMassIntegration.DataSource = dtBatchNo

        ' A nonzero row count is treated as True, so any result selects the grid's current row;
        ' the signature, though, is always taken from row 0.
        If dtBatchNo.Rows.Count Then

            Inv_No = dtBatchNo.Rows(gvMassIntegration.CurrentRow.Index()).Item("Invoice_No")
            Reference_Id = dtBatchNo.Rows(gvMassIntegration.CurrentRow.Index()).Item("Reference_Id")
            Inv_NoIntegration = dtBatchNo.Rows(gvMassIntegration.CurrentRow.Index()).Item("Inv_NoIntegration")
            TransDateTime = dtBatchNo.Rows(gvMassIntegration.CurrentRow.Index()).Item("TransDateTime")
            ShowSign(dtBatchNo.Rows(0).Item("Invoice_No"))
        Else
            ' An empty result clears the selection so Print and the caller see no invoice;
            ' TransDateTime keeps its old value.
            Inv_No = 0
            Inv_NoIntegration = ""
            Reference_Id = ""
        End If
    End Sub

    Private Sub Frm_BatchNoSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        ' Runs once on load, with whatever Inv_No the caller set; the default 0 skips the prefill.
        GetAllMasterIntegration(Inv_No)
    End Sub

    Private Sub Gb_BatchNo_Enter(sender As Object, e As EventArgs) Handles Gb_BatchNo.Enter

    End Sub
    Private Sub ShowSign(invNo As Integer)
        PicSign.Visible = False
        Dim SignStr As String = ""

        ' Only the Signature column of the first returned row is used here.
        Dim dt As DataTable = SalesReportMaker.Get_IntegrationReport(invNo, "", "", PicSign.Image)


        If dt.Rows.Count Then

            ' Signature holds base64 image text; a DBNull or an empty string both leave no
            ' picture.
            If Not IsDBNull(dt.Rows(0).Item("Signature")) AndAlso dt.Rows(0).Item("Signature") <> "" Then
                SignStr = dt.Rows(0).Item("Signature")
                Try
                    PicSign.Visible = True
                    Dim bytes() As Byte = Convert.FromBase64String(SignStr)
                    Using ms As New MemoryStream(bytes)

                        ' The image is copied into a new Bitmap so it no longer needs the
                        ' MemoryStream, which is closed when the Using block ends.
                        Dim Img As Image = Image.FromStream(ms)
                        PicSign.Image = New Bitmap(Img)
                        Img.Dispose()
                    End Using
                Catch ex As Exception
                    ' Bad base64 or unreadable image data hides the picture instead of raising an
                    ' error.
                    PicSign.Image = Nothing
                    PicSign.Visible = False
                End Try
            Else
                PicSign.Image = Nothing
            End If


        End If
    End Sub
    Private Sub SavePic()
        Using bmp As New Bitmap(PicSign.Width, PicSign.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.DrawImage(PicSign.Image, New Rectangle(0, 0, bmp.Width, bmp.Height))
            End Using
            bmp.Save("D:\Reports\SignPng.Png", System.Drawing.Imaging.ImageFormat.Bmp)
        End Using
    End Sub

    Private Sub gvMassIntegration_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvMassIntegration.CellClick
        ' Header cells report RowIndex -1 and have no bound data row.
        If e.RowIndex < 0 Then Exit Sub
        Inv_No = CType(gvMassIntegration.CurrentRow.DataBoundItem, DataRowView).Row.Item("Invoice_No")
        Reference_Id = CType(gvMassIntegration.CurrentRow.DataBoundItem, DataRowView).Row.Item("Reference_Id")
        Inv_No = CType(gvMassIntegration.CurrentRow.DataBoundItem, DataRowView).Row.Item("Invoice_No")
        Inv_NoIntegration = CType(gvMassIntegration.CurrentRow.DataBoundItem, DataRowView).Row.Item("Inv_NoIntegration")
        ShowSign(CType(gvMassIntegration.Rows(e.RowIndex).DataBoundItem, DataRowView).Row.Item("Invoice_No"))
    End Sub

    Private Sub gvMassIntegration_KeyUp(sender As Object, e As KeyEventArgs) Handles gvMassIntegration.KeyUp
        If dtBatchNo Is Nothing OrElse gvMassIntegration.CurrentRow Is Nothing Then Exit Sub
        ' Arrow keys move the current row, so the signature follows the keyboard selection.
        ShowSign(CType(gvMassIntegration.CurrentRow.DataBoundItem, DataRowView).Row.Item("Invoice_No"))
    End Sub

    Private Sub txtBatchNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBatchNo.KeyDown
        ' Enter in the batch box runs the same search as the button.
        If e.KeyCode = Keys.Enter Then btn_search_Click(sender, e)
    End Sub

    Private Sub gvMassIntegration_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvMassIntegration.CellDoubleClick
        Inv_No = CType(gvMassIntegration.CurrentRow.DataBoundItem, DataRowView).Row.Item("Invoice_No")
        Reference_Id = CType(gvMassIntegration.CurrentRow.DataBoundItem, DataRowView).Row.Item("Reference_Id")
        Inv_No = CType(gvMassIntegration.CurrentRow.DataBoundItem, DataRowView).Row.Item("Invoice_No")
        Inv_NoIntegration = CType(gvMassIntegration.CurrentRow.DataBoundItem, DataRowView).Row.Item("Inv_NoIntegration")
        ' Must be set before Close so FormClosed keeps the chosen Inv_No instead of zeroing it.
        ' Close, not Dispose, ends the dialog: Mono leaves the owner disabled after a Dispose
        ' inside ShowDialog. The caller disposes it.
        gvMassclick = True
        Me.Close()
    End Sub

    Private Sub btn_Print_Click(sender As Object, e As EventArgs) Handles btn_Print.Click
        If PrintReportIntegration Then
            Dim frmReportView = New frmCrystal_ReportsViewer
            ' Prints the current selection with the signature image on display; if nothing is
            ' selected, Inv_No is 0.
            frmReportView.r = PrintCrystalReport.Get_IntegrationReportBySalesReport(Inv_No, Reference_Id, Inv_NoIntegration, PicSign.Image, False)
            frmReportView.ShowDialog()
            frmReportView.Dispose()
        End If

    End Sub

    Private Sub Frm_BatchNoSearch_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Not gvMassclick Then
            Inv_No = 0
        End If
    End Sub

    Private Sub GetAllMasterIntegration(InvNo As Integer)
        ' A nonzero invoice number counts as True, so 0 skips the lookup.
        If InvNo Then


            Dim Dt As DataTable = POSBuissnes.MassIntegration.GetAllMasterIntegration(InvNo)
            If Dt.Rows.Count Then
                ' Both boxes are filled first because SearchInv reads its criteria from them.
                txtBatchNo.Text = Dt.Rows(0).Item("BatchNum")
                txtTransNo.Text = Dt.Rows(0).Item("Inv_NoIntegration")
                SearchInv()
            End If
        End If
    End Sub
    Private Sub SendEmail_Click()
        Try


            ' Define the email parameters
            Dim fromAddress As New Net.Mail.MailAddress("sender@mail.example", "Sender")
            Dim toAddress As New Net.Mail.MailAddress("recipient@mail.example", "Recipient")
            Dim fromPassword As String = "<EMAIL_PASSWORD>" ' Replace with your email password
            Dim subject As String = "Test Email"
            Dim body As String = "This is a test email sent from VB.NET."

            ' Create the SMTP client object
            Dim smtp As New System.Net.Mail.SmtpClient
            smtp.Host = "smtp.example.com" ' Replace with your SMTP server
            smtp.Port = 587 ' Replace with your SMTP server port
            smtp.EnableSsl = True
            smtp.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.Network
            smtp.UseDefaultCredentials = False
            smtp.Credentials = New System.Net.NetworkCredential(fromAddress.Address, fromPassword)
            ' Create the email message object
            Dim message As New System.Net.Mail.MailMessage(fromAddress, toAddress)
            message.Subject = subject
            message.Body = body

            ' Send the email
            smtp.Send(message)

            MessageBox.Show("Email sent successfully.")
        Catch ex As Exception
            MessageBox.Show("An error occurred: " & ex.Message)
        End Try
    End Sub

End Class
