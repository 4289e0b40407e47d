''' <summary>
''' An on/off button: each click flips IsToggled before the Click handlers run, and the colour
''' shows the state.
''' </summary>
Public Class ToggleButton
    Inherits Button

    Private _IsToggled As Boolean = False

    Public Property IsToggled As Boolean
        Get
            Return _IsToggled
        End Get
        Set(value As Boolean)
            _IsToggled = value
            BackColor = If(value, Color.LimeGreen, SystemColors.Control)
        End Set
    End Property

    Protected Overrides Sub OnClick(e As EventArgs)
        IsToggled = Not IsToggled
        MyBase.OnClick(e)
    End Sub
End Class
