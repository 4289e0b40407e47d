' Shows a connection-failure or post-update notice with options to retry login or exit. The
' constructor stores the Updated flag, and Load reads it to switch the label and button text to
' update messages. Key presses on either button are turned into characters through Win32 keyboard
' translation and gathered into one string. When that string spells the hidden word, a database
' connection settings dialog opens modally and this form closes.
Imports System.Net.NetworkInformation
Imports Newtonsoft.Json.Linq
Imports System.Security.Cryptography
Public Class frm_TryConnnction

    Sub New(Optional ByVal UpdatedDone As Boolean = False)
        SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
        Updated = UpdatedDone
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Btn_Retry.Click
        Dim frm_Login1 As frm_Login = New frm_Login()
        ' TopMost is dropped first so the new login form is not hidden behind this one.
        Me.TopMost = False
        frm_Login1.Visible = True
        Me.Close()
    End Sub
    Dim Updated As Boolean = False
    Private Sub frmTryConnnction_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Size = New Size(700, 400)
        ' In auto-repair mode the form keeps its current X position and is pinned to the top edge
        ' of the screen.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        If Updated Then
            lbl_ErrorConn.Text = SharedFunction.ChangeMessages("UpdateMassMsg")
            Me.Text = "MASS POS"
            Btn_Exit1.Text = SharedFunction.ChangeMessages("okUpdate")
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btn_Exit1.Click
        Me.Close()
    End Sub
    Private keyDownStrting As String
    <System.Runtime.InteropServices.DllImport("User32.dll")>
    Public Shared Function ToAscii(ByVal uVirtKey As Int32,
ByVal uScanCode As Int32, ByVal lpbKeyState As Byte(), ByVal lpChar As Byte(), ByVal uFlags As Int32) As Int32
    End Function
    ' Getting keyboarddata and store it into a array of bytes
    <System.Runtime.InteropServices.DllImport("User32.dll")>
    Public Shared Function GetKeyboardState(ByVal pbKeyState As Byte()) As Int32
    End Function
    Private Sub Button2_KeyDown(sender As Object, e As KeyEventArgs) Handles Btn_Exit1.KeyDown, Btn_Retry.KeyDown
        ' If you press the Backspace it makes your KeyDownString empty
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
        Else
            ' If you press a key it appends to the KeyDownString
            keyDownStrting += GetAsciiCharacter(e.KeyCode)
        End If

        ' Matching is exact after trimming and uppercasing, so any earlier stray keys must be
        ' cleared with Backspace before the word matches.
        If keyDownStrting.Trim.ToUpper = "MASSPOS" Then
            Dim frm_SetDatabaseConnection1 As frm_SetDatabaseConnection = New frm_SetDatabaseConnection(False)
            Me.TopMost = False
            frm_SetDatabaseConnection1.ShowDialog()
            Me.Close()
        End If
    End Sub

    Private Function GetAsciiCharacter(ByVal uVirtKey As Int32) As Char

        ' GetKeyboardState fills this 256-byte buffer, one entry per virtual key, so ToAscii sees
        ' modifier state such as Shift.
        Dim lpKeyState As Byte() = New Byte(255) {}
        Dim lpChar As Byte() = New Byte(1) {}

        GetKeyboardState(lpKeyState)

        ' ToAscii returns 1 only when the key yields exactly one character; otherwise the null
        ' Char is returned.
        If ToAscii(uVirtKey, 0, lpKeyState, lpChar, 0) = 1 Then
            Return Convert.ToChar(lpChar(0))
        End If

        Return Nothing

    End Function
End Class
