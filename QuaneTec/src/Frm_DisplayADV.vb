''' <summary>
''' Customer-facing display form that shows a logo, a welcome line with the company name, a looping
''' video when one is found, and a pair of change labels. On load it positions itself, loads the
''' logo and label colours, and starts a 50 ms timer. Once a second has passed since load, the timer
''' starts a background worker, which switches back to the UI thread to set the player's URL and
''' loop mode. ShowChange reveals the change labels whenever the caller has a value to show.
''' </summary>
Public Class Frm_DisplayADV
    Private CompNm As String = ""
    Private VideoPath As String = ""
    ''' <summary>
    ''' This is the parent of the process's working directory, not the executable's folder; the
    ''' video path is built under it, while the logo is read from the working directory itself.
    ''' </summary>
    Dim mypath As New IO.DirectoryInfo(IO.Path.Combine(Environment.CurrentDirectory, "..")) ' Get your current directory path add 1 more folder ".." mean up
    Private DateEnter As Date
    Dim ForeColor As String = ""
    Dim BackColor As String = ""
    Dim lblChange As String = ""
    Sub New(ByVal _CompNm As String, Optional ByVal _ForeColor As String = "", Optional ByVal _BackColor As String = "", Optional ByVal _lblChange As String = "")

        ' This call is required by the designer.
        InitializeComponent()
        CompNm = _CompNm
        ForeColor = _ForeColor
        BackColor = _BackColor
        lblChange = _lblChange
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Frm_DisplayADV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        Location = New Point(DisplayCustomerScreenPositionX, DisplayCustomerScreenPositionY)

        Try
            lbl_POSSolution.Visible = True
            Dim strImgFIleName As String = IO.Directory.GetCurrentDirectory & "\Images\" & "Slide1 - Copy.jpg"
            ' Copying into a new Bitmap lets Using release the file while the form keeps its own
            ' image, disposed in the Disposed handler; any load failure leaves the designer state.
            Using img As Image = Image.FromFile(strImgFIleName)
                PicLogo.Image = New Bitmap(img)
            End Using
            PicLogo.SizeMode = PictureBoxSizeMode.Zoom
            PicLogo.Visible = True
        Catch ex As Exception

        End Try

        TimerADV.Interval = 50
        media1.stretchToFit = True
        media1.uiMode = "none"
        media1.stretchToFit = True
        ' Appends, so the designer text stays as the prefix before " : " and the name.
        lbl_WelcomeTo.Text &= " : " & CompNm
        DateEnter = Date.Now
        VideoPath = mypath.FullName & "\video\film1.mp4"

        If IO.File.Exists(VideoPath) = True Then

        Else
            media1.Visible = False
        End If

        TimerADV.Start()

        lbl_ChangeDisplay.Text = lblChange
        If ForeColor <> "" Then
            ' The string is converted with CInt and read as a packed ARGB integer; an empty string
            ' keeps the designer colour.
            lbl_ChangeDisplay.ForeColor = Color.FromArgb(CInt(ForeColor.ToString))
        End If
        If BackColor <> "" Then
            lbl_ChangeDisplay.BackColor = Color.FromArgb(CInt(BackColor.ToString))
        End If
        If ForeColor <> "" Then
            lbl_ChangeValueDisplay.ForeColor = Color.FromArgb(CInt(ForeColor.ToString))
        End If
        If BackColor <> "" Then
            lbl_ChangeValueDisplay.BackColor = Color.FromArgb(CInt(BackColor.ToString))
        End If

    End Sub
    Public Sub ShowChange(Optional ByVal ChangeTxt As String = "")
        lbl_ChangeDisplay.Visible = True
        lbl_ChangeValueDisplay.Visible = True
        lbl_ChangeValueDisplay.Text = ChangeTxt
    End Sub

    Private Sub Background_Video_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles Background_Video.DoWork
        If Background_Video.CancellationPending = True Then
            e.Cancel = True
        Else
            Try
                ' The worker runs off the UI thread, so the player is only touched through Invoke.
                Me.Invoke(Sub()
                              media1.URL = VideoPath
                              media1.settings.setMode("Loop", True)
                          End Sub)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub Frm_DisplayADV_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

    Private Sub Frm_DisplayADV_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Background_Video.Dispose()
        If PicLogo.Image IsNot Nothing Then
            PicLogo.Image.Dispose()
        End If
    End Sub

    Private Sub TimerADV_Tick(sender As Object, e As EventArgs) Handles TimerADV.Tick

        ' Stops for good after the first tick past one second, starting the worker only if the
        ' video exists.
        If Date.Now >= DateEnter.AddSeconds(1) Then
            If IO.File.Exists(VideoPath) = True Then
                If Background_Video.IsBusy() = False Then
                    Background_Video.RunWorkerAsync()
                End If
            End If
            TimerADV.Stop()
        End If
    End Sub
End Class
