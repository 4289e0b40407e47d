''' <summary>
''' Shows a dialog where the user picks a reservation length, then closes and leaves the result in
''' public fields for the caller to read. The caller may set sTextMessage before showing it; a
''' non-blank message is displayed and starts a timer that beeps and cancels the dialog after about
''' 30 seconds. Preset buttons, the open-time button (0) and the combo box set TotalMinut.
''' isDoneAndSave is True only when a choice is confirmed.
''' </summary>
Public Class frm_TimeOfReservation
    Public sTextMessage As String = ""
    ''' <summary>
    ''' -1 means no duration was chosen. It stays -1 on Back, on timeout, or when Done is pressed
    ''' with the first combo entry selected.
    ''' </summary>
    Public TotalMinut As Integer = -1
    Public isDoneAndSave As Boolean = False
    ''' <summary>
    ''' This is captured when the instance is constructed, so the timeout counts from creation
    ''' rather than from Load.
    ''' </summary>
    Dim CurrentTime As DateTime = DateTime.Now
    Dim oTimeSpan As TimeSpan

    '------------------------------------------------------------
    Public Sub New()

        SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    '------------------------------------------------------------
    Private Sub btn30_Click(sender As Object, e As EventArgs) Handles btn30.Click
        TotalMinut = 30
        isDoneAndSave = True
        Me.Close()
    End Sub

    Private Sub btn60_Click(sender As Object, e As EventArgs) Handles btn60.Click
        TotalMinut = 60
        isDoneAndSave = True
        Me.Close()
    End Sub

    Private Sub btn90_Click(sender As Object, e As EventArgs) Handles btn90.Click
        TotalMinut = 90
        isDoneAndSave = True
        Me.Close()
    End Sub

    Private Sub btn120_Click(sender As Object, e As EventArgs) Handles btn120.Click
        TotalMinut = 120
        isDoneAndSave = True
        Me.Close()
    End Sub

    Private Sub btnOpenTime_Click(sender As Object, e As EventArgs) Handles btn_OpenTime.Click
        TotalMinut = 0 'openTime
        isDoneAndSave = True
        Me.Close()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btn_Back.Click
        isDoneAndSave = False
        Me.Close()
    End Sub

    Private Sub frmTimeOfReservation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmdTime.SelectedIndex = 0
        lblTextMessage.Text = sTextMessage
        ' Only a non-blank message arms the auto-cancel timer.
        If sTextMessage.Trim() <> "" Then
            TimerOfCallFunction.Enabled = True
        Else
            TimerOfCallFunction.Enabled = False
        End If
        SharedFunction.ChangeLanguage(Me)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btn_Done.Click
        If cmdTime.SelectedIndex = 0 Then
            TotalMinut = -1
        Else
            ' Each combo step adds 30 minutes, so index 3 gives 90.
            TotalMinut = cmdTime.SelectedIndex * 30
        End If
        isDoneAndSave = True
        Me.Close()
    End Sub

    Private Sub TimerOfCallFunction_Tick(sender As Object, e As EventArgs) Handles TimerOfCallFunction.Tick
        Console.Beep()
        Console.Beep()
        oTimeSpan = Convert.ToDateTime(DateTime.Now).Subtract(CurrentTime)
        ' Seconds is the seconds part of the elapsed span, so at 45 seconds elapsed it is 45 and
        ' the dialog closes.
        If oTimeSpan.Seconds >= 30 Or oTimeSpan.Minutes > 1 Then
            TimerOfCallFunction.Enabled = False
            TotalMinut = -1
            isDoneAndSave = False
            Me.Close()
        End If
    End Sub

    Private Sub lblTextMessage_Click(sender As Object, e As EventArgs) Handles lblTextMessage.Click

    End Sub
End Class
