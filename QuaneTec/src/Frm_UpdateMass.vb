' Acknowledgment form whose OK button simply closes it. The constructor applies the layout
' language before the controls are built. The Load handler then applies the language to this
' form's text and brings it to the front. It also declares User32 keyboard-state imports.
Imports System.Runtime.InteropServices

Public Class Frm_UpdateMass

    Sub New()

        ' This call is required by the Windows Form Designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_okUpdate.Click
        Me.Close()
    End Sub


    Private Sub Frm_UpdateMass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' ToAscii turns a virtual key and scan code into characters, using a 256-byte key-state buffer
    ''' such as one filled by GetKeyboardState.
    ''' </summary>
    <DllImport("User32.dll")>
    Public Shared Function ToAscii(ByVal uVirtKey As Integer, ByVal uScanCode As Integer, ByVal lpbKeyState() As Byte, ByVal lpChar() As Byte, ByVal uFlags As Integer) As Integer
    End Function

    <DllImport("User32.dll")>
    Public Shared Function GetKeyboardState(ByVal pbKeyState() As Byte) As Integer
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class
