''' <summary>
''' The keypad for a line's total price on the sales screen; it reads a number like frm_Keypad.
''' </summary>
Public Class frm_KeypadTotalPrice
    Inherits frm_Keypad

    Public Sub New(ByVal nKeypadType As Integer)
        MyBase.New(nKeypadType)
    End Sub
End Class
