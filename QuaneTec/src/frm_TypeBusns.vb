' Setup step where the user picks a business type with radio buttons. The setup button then
' rewrites the encrypted string in Cs.txt and closes the form; a hidden key sequence can instead
' reveal a Next button that leads to a database-name form. Radio clicks store the choice in the
' shared V_TypeBusns, while the setup button reads the radio Checked states directly. Closing asks
' for confirmation unless CancelClosing is set, and each close attempt writes 0 to Setup mass.txt.
Imports POSBuissnes

Public Class frm_TypeBusns

    '*********************************************************************
    'Purpose: So user clicks on suitable type of business 
    '*********************************************************************


#Region "Private Variables"

    ''' <summary>
    ''' Set once a close is confirmed or done by setup, so the Closing handler skips its Yes/No
    ''' prompt.
    ''' </summary>
    Private CancelClosing As Boolean
    ''' <summary>
    ''' Form shown again by the Back button; supplied by whoever creates this form.
    ''' </summary>
    Private _BackFrm As Form
    Private Obj_DBName As frm_DbName


#End Region

#Region "Initialize Components"
    Public Sub New(ByVal BackFrm As Form)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _BackFrm = BackFrm
    End Sub
#End Region
#Region "Form Events"

#Region "Form Load"

    Private Sub frm_TypeBusns_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)


        ' Calls the click handler directly so V_TypeBusns starts as SuperMarket even if the user
        ' never clicks a radio button.
        RB_SuperMarket_Click(sender, e)
        Me.Text = ChangeMessages("SettingCaption")
        RB_SuperMarket.Select()
        ' The Next button stays hidden until btn_SetUp_KeyDown sees a matching key sequence;
        ' focusing btn_SetUp makes typed keys reach that handler.
        btn_NextCreateDB.Visible = False
        btn_SetUp.Focus()
        btn_SetUp.Select()

    End Sub

#End Region

#End Region
#Region "Register Radio"
    Private Sub RB_Resturant_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_Resturant.Click
        V_TypeBusns = BussType.Resturant
    End Sub
    Private Sub RB_SuperMarket_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_SuperMarket.Click
        V_TypeBusns = BussType.SuperMarket
    End Sub

    Private Sub RB_Other_Click(sender As Object, e As EventArgs) Handles RB_Other.Click
        V_TypeBusns = BussType.Other
    End Sub


#End Region

#Region "Back And Next"
    Private Sub btn_Back_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Back7.Click
        Me.Hide()
        _BackFrm.Show()

    End Sub
    Private Sub btn_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_NextCreateDB.Click
        ' Passes Me as the back form so frm_DbName can return here; ShowDialog blocks until it
        ' closes while this form stays hidden.
        Obj_DBName = New frm_DbName(Me)
        Me.Hide()
        Obj_DBName.ShowDialog()

    End Sub
#End Region
    Private Sub btn_SetUp_Click(sender As Object, e As EventArgs) Handles btn_SetUp.Click
        Try
            Dim CS As String
            ' Only the first line of CSS.txt in the current directory is read and decrypted.
            Using objreader As New System.IO.StreamReader(System.IO.Directory.GetCurrentDirectory & "\CSS.txt")
                CS = Decrypt(objreader.ReadLine)
            End Using
            ' If the decrypted text lacks massdemo, nothing is written and the form stays open.
            If CS.Contains("massdemo") = True Then
                ' Uses the radio Checked states, not V_TypeBusns; Other falls into the Else branch
                ' and gets the same replacement as SuperMarket.
                If RB_SuperMarket.Checked = True Then
                    CS = CS.Replace("massdemo", "superdemo")

                ElseIf RB_Resturant.Checked = True Then
                    CS = CS.Replace("massdemo", "restdemo")

                Else
                    CS = CS.Replace("massdemo", "superdemo")
                End If


                Dim MyCs As String
                MyCs = CSModule.EncrptMyCs(CS)
                Dim MyFile As String = System.IO.Directory.GetCurrentDirectory & "\Cs.txt"

                ' Deleting and then creating an empty file makes the append-mode write below equal
                ' a full overwrite.
                If System.IO.File.Exists(MyFile) Then
                    System.IO.File.Delete(MyFile)
                End If
                System.IO.File.Create(MyFile).Dispose()
                My.Computer.FileSystem.WriteAllText(System.IO.Directory.GetCurrentDirectory & "\Cs.txt", MyCs, True)
                Dim MyFile2 As String = System.IO.Directory.GetCurrentDirectory & "\Setup mass.txt"

                If System.IO.File.Exists(MyFile2) Then
                    System.IO.File.Delete(MyFile2)
                End If
                System.IO.File.Create(MyFile2).Dispose()
                My.Computer.FileSystem.WriteAllText(System.IO.Directory.GetCurrentDirectory & "\Setup mass.txt", "0", True)
                ' Set before Close so the confirmation prompt is skipped; FormClosing then writes
                ' 0 to Setup mass.txt again.
                CancelClosing = True
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#Region "Closing"
    Private Sub frm_TypeBusns_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not CancelClosing Then
            Dim MyResult As MsgBoxResult = MessageBox.Show(ChangeMessages("AreYouSureYouWantToExitSetUp"), ChangeMessages("MassPosSetup"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If MyResult = MsgBoxResult.Yes Then
                Me.Dispose()
                CancelClosing = True
            Else
                e.Cancel = True
            End If
        End If
    End Sub

#End Region

    Private Sub frm_TypeBusns_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Append is False here, so the file is replaced with 0 each time a close is attempted.
        My.Computer.FileSystem.WriteAllText(System.IO.Directory.GetCurrentDirectory & "\Setup mass.txt", "0", False)
    End Sub
    ''' <summary>
    ''' Characters typed while btn_SetUp has focus, gathered since the last Backspace.
    ''' </summary>
    Private keyDownStrting As String = ""
    Private Sub btn_SetUp_KeyDown(sender As Object, e As KeyEventArgs) Handles btn_SetUp.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else
            ' Letter key codes equal their uppercase character codes, e.g. Keys.A is 65, giving
            ' "A"; keys such as Shift add non-letter characters that spoil a match until
            ' Backspace.
            keyDownStrting &= Convert.ToChar(e.KeyCode)
        End If
        ' The whole buffer must equal either Branchs value after trimming and uppercasing, so any
        ' stray key first prevents a match; once shown, the button is not hidden again.
        If keyDownStrting.Trim.ToUpper = Branchs.DownloadFromServer Or keyDownStrting.Trim.ToUpper = Branchs.DownloadFromServer2 Then
            btn_NextCreateDB.Visible = True
        End If
    End Sub
End Class
