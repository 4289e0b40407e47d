' A setup step that collects company details, a logo and tax settings, saves them through
' POSBuissnes.Company.ModifyCompany, then moves on to an Excel import form. On load it reads the
' notes of branch 1, copies BranchNote into My.Settings.dbName and fills default values. The Next
' button runs Validation, turns the picture box image into PNG bytes with ImageToBytes, and passes
' every field plus the two loaded notes to ModifyCompany before hiding this form. Back hides this
' form and shows the form given to the constructor again.
Imports System.Data.OleDb
Imports System.IO
Public Class frm_CompanyInfoSetting

    Dim Opr As Integer
    ''' <summary>
    ''' PNG bytes of the current logo, rebuilt just before each save; Nothing when there is no logo.
    ''' </summary>
    Dim imageData__1() As Byte

    Dim keyDownStrting As String = ""
    Dim _BackForm As Form ' for return again to back form after close 

    ''' <summary>
    ''' Read once on load and passed back unchanged to ModifyCompany.
    ''' </summary>
    Dim CompNote As String = ""
    Dim BranchNote As String = ""
    Dim obj_frm_ImportProducts As Form

#Region "  Constracter  "
    Public Sub New(BackForm As Form)

        ' This call is required by designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _BackForm = BackForm
    End Sub
#End Region


    Private Sub Btn_Logo_Click(sender As Object, e As EventArgs) Handles Btn_Logo.Click
        'Code to open the dialog choose file 
        With PFD_Logo
            .Filter = "Image|*.bmp;*.jpg;*.gif;*.png;*.tif|All Files|*.*"
            .FilterIndex = 1
            If .ShowDialog = DialogResult.OK Then

                Dim fileName As String = Nothing
                Try
                    Dim newLogo As Image
                    ' Image.FromFile keeps the file locked while the image lives, so a Bitmap copy
                    ' is made and the loaded image disposed at once.
                    Using loaded As Image = Image.FromFile(.FileName)
                        newLogo = New Bitmap(loaded)
                    End Using
                    fileName = PFD_Logo.FileName
                    txtLogoPath.Text = fileName

                    ' The new image is assigned before the old one is disposed, so the picture box
                    ' never points at a disposed image.
                    Dim oldLogo As Image = imgCompay.Image
                    imgCompay.Image = newLogo
                    If oldLogo IsNot Nothing Then oldLogo.Dispose()

                Catch ex As Exception
                    Dim frmErr As New frm_Msg(ChangeMessages("PleaseUsedJustFilesImage"), False, 0)
                    frmErr.ShowDialog()
                End Try
            End If
        End With

    End Sub

    Private Sub frm_CompanyInfoSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)

        ' The maintenance date defaults to one year after the control's starting value.
        txtMantinanceDate.Value = txtMantinanceDate.Value.AddYears(1)
        ' Rows(0) needs at least one row; an empty table throws here.
        Dim Dt = POSBuissnes.Branchs.GetBranchsInformations_ByID(1, 1)

        CompNote = Dt.Rows(0)("CompNote")
        BranchNote = Dt.Rows(0)("BranchNote")
        My.Settings.dbName = BranchNote
        ' Setting Checked raises CheckedChanged only when the value actually changes, which
        ' enables the tax fields.
        CB_UnderTax.Checked = True
        txtCompAName.Text = BranchNote
        txtHeader.Text = "*******"
        txtFooter.Text = "Best price ever"

        txtCompAName.Focus()

        Me.Text = ChangeMessages("SettingCaption")
    End Sub


    ''' <summary>
    ''' Returns True when a check fails. When every check passes, no Return runs, so the Function
    ''' yields the default False.
    ''' </summary>
    Private Function Validation() As Boolean
        'check empty text 
        If CheckEmptyText(txtCompNo) = True Then
            Return True
        End If
        'check if textbox Not a Number
        If Not IsNumeric(txtCompNo.Text) Then
            Dim frmInfo As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
            frmInfo.ShowDialog()
            txtCompNo.Focus()
            txtCompNo.SelectAll()
            Return True
        End If
        'check empty text 
        If CheckEmptyText(txtCompAName) = True Then
            Return True
        End If
    End Function

    Private Sub btn_Next_Click(sender As Object, e As EventArgs) Handles btn_Next.Click
        UpdateRecord()
    End Sub
    '--------------------------------------------------------------

#Region "  Modify DataBase   "
    Private Sub UpdateRecord()  '***************UPDATE COMPANY

        ' True means validation failed, so nothing is saved and the form stays open.
        If Validation() = True Then
            Dim frmInfo As New frm_Msg("", False, 0)
            Exit Sub
        Else
            '============================================================
            imageData__1 = ImageToBytes(imgCompay.Image)

            ' Val reads the leading number and gives 0 when there is none; for example, "15%" in
            ' txtServicePer becomes 15 and an empty box becomes 0.
            POSBuissnes.Company.
               ModifyCompany(Val(txtCompNo.Text),
                             txtCompAName.Text,
                             txtCompEName.Text,
                             txtCompShortName.Text,
                             txtAddress.Text,
                             txtPhone.Text,
                             txtFax.Text,
                             txtWebSite.Text,
                             txtEMail.Text,
                             imageData__1,
                             CB_UnderTax.Checked,
                             txtTaxNo.Text,
                             txtTaxDate.Text,
                             txtStartDate.Text,
                             txtHeader.Text,
                             txtFooter.Text,
                             Val(txtServicePer.Text),
                             txtMantinanceDate.Text,
                             CompNote,
                             BranchNote,
                             txtClientID.Text)

            Debug.Print("In Company Information " & My.Settings.dbName)


            NextForm()

        End If
    End Sub

    Private Sub NextForm()
        ' The form is hidden, not closed, and ShowDialog blocks until the import form closes.
        Me.Hide()

        Dim frm As New Frm_ImportExcel
        frm.ShowDialog()
    End Sub

    Private Sub ChangSetupFile()
        Dim FilePath As String

        FilePath = Directory.GetCurrentDirectory & "\Setup mass.txt"

        If Not File.Exists(FilePath) Then

            File.Create(FilePath).Dispose()
        Else
            File.Delete(FilePath)
            File.Create(FilePath).Dispose()

        End If

        ' Append is True, but the file was just recreated empty, so it ends up holding only "0".
        My.Computer.FileSystem.WriteAllText(FilePath, 0, True)

    End Sub

    Private Sub ActvateMass(ActvationType As Object)
        If ActvationType <> -1 Then
            Dim x As String = ""
            Dim frmActivateTheProgram As New frm_ActivateTheProgram
            frmActivateTheProgram.ActvateMass(ActvationType)
        End If

    End Sub


    ''' <summary>
    ''' Redraws the image into a new Bitmap of the same size and saves it as PNG. A missing image or
    ''' any exception returns Nothing, which ModifyCompany then receives as the logo.
    ''' </summary>
    Private Function ImageToBytes(ByVal MyImage As Image) As Byte()

        Try
            If Not MyImage Is Nothing Then
                Dim stream As New MemoryStream
                Using NewImage As New Bitmap(MyImage, MyImage.Width, MyImage.Height)
                    NewImage.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
                End Using
                Dim ByteArray() As Byte = stream.ToArray()
                stream.Close()
                Return ByteArray

            Else
                Return Nothing
            End If

        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    Private Sub txtCompNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCompNo.KeyDown, txtCompEName.KeyDown, txtCompShortName.KeyDown, txtAddress.KeyDown, txtFax.KeyDown, txtPhone.KeyDown, txtWebSite.KeyDown, txtEMail.KeyDown, txtTaxNo.KeyDown, txtTaxDate.KeyDown, txtHeader.KeyDown, CB_UnderTax.KeyDown, txtFooter.KeyDown, txtServicePer.KeyDown, txtCompAName.KeyDown, txtClientID.KeyDown
        ' Enter acts like Tab and moves focus to the next control in tab order.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub txtCompAName_TextChanged(sender As Object, e As EventArgs) Handles txtCompAName.TextChanged
        ' Each change here overwrites the other two name boxes, so edits made there are lost on
        ' the next edit of txtCompAName.
        txtCompEName.Text = txtCompAName.Text
        txtCompShortName.Text = txtCompAName.Text
    End Sub

    Private Sub btn_back_Click(sender As Object, e As EventArgs) Handles btn_Back7.Click
        Me.Hide()
        _BackForm.Show()
    End Sub

    Private Sub CB_UnderTax_CheckedChanged(sender As Object, e As EventArgs) Handles CB_UnderTax.CheckedChanged
        ' Disabling the tax fields does not clear them; their text is still sent to ModifyCompany.
        If Not CB_UnderTax.Checked Then
            txtTaxDate.Enabled = False
            txtTaxNo.Enabled = False
            txtHeader.Focus()
        Else
            txtTaxDate.Enabled = True
            txtTaxNo.Enabled = True
        End If
    End Sub

    Private Sub frm_CompanyInfoSetting_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim FilePath As String

        FilePath = Directory.GetCurrentDirectory & "\Setup mass.txt"

        ' The file is rewritten only if it already exists, leaving it with exactly "0"; otherwise
        ' closing creates nothing.
        If File.Exists(FilePath) Then
            File.Delete(FilePath)
            File.Create(FilePath).Dispose()
            My.Computer.FileSystem.WriteAllText(Directory.GetCurrentDirectory & "\Setup mass.txt", "0", True)


        End If

    End Sub
#End Region

End Class
