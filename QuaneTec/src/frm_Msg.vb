Public Class frm_Msg
    ''' <summary>
    ''' Set only by the cancel button, so callers can tell a user cancel from an automatic close.
    ''' </summary>
    Public IsExit As Boolean = False
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' A hidden cancel button means no countdown was asked for, so the plain message closes on
        ' the first tick.
        If Btn_Exit1.Visible = False Then
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    Private Sub frm_Msg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        Timer2.Enabled = True

    End Sub
    Private StartTime
    Public Enum msgTypes
        Information = 0
    End Enum
    ''' <summary>
    ''' ShowCancelBtn also decides whether the countdown label shows and, through Timer1, whether
    ''' the form stays open.
    ''' </summary>
    Public Sub New(ByVal Msg As String, Optional ByVal ShowCancelBtn As Boolean = False, Optional _StartTime As Integer = 0)
        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        lbl_Msg.Text = Msg
        Btn_Exit1.Visible = ShowCancelBtn
        lbl_TimeShow.Visible = ShowCancelBtn
        StartTime = _StartTime
        lbl_TimeShow.Text = _StartTime

    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles Btn_Exit1.Click
        IsExit = True
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' The label text itself holds the countdown; a start of 3 becomes 2, then 1, which
        ' triggers the connection test.
        lbl_TimeShow.Text = Val(lbl_TimeShow.Text) - 1

        If Val(lbl_TimeShow.Text) = 1 Then
            ' The countdown stops while the connection is tested.
            Timer2.Enabled = False
            If POSBuissnes.TestConniction.TestSqlConn() = True Then
                Me.Close()
                Me.Dispose()
            Else
                ' On a failed test the countdown restarts from 5 and tests again on reaching 1.
                lbl_TimeShow.Text = 5
                StartTime = 5
                Timer2.Enabled = True
            End If
        ElseIf Val(lbl_TimeShow.Text) = StartTime Then
            Me.Dispose()
        End If
    End Sub
End Class
