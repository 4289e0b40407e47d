' Lists the video devices, previews the chosen one, and either grabs one still or records timed
' frames into animated GIFs, all through a GifImgs folder under the current directory. NewCapture
' runs on load and fills the device list, and choosing an entry starts the preview. Start first
' clears the folder through ReNewCapture. For CaptureType 2 or 4 it then saves and scales one
' still and closes the form; for 3 it starts Timer1, whose ticks save numbered BMP frames until
' the entered time is reached. The last tick sorts those frames with FileNameComparer, scales each
' one twice and writes ItemImg.gif and ItemView.gif through SaveAnimatedGif and WriteGifImg.
Imports System.Collections.Generic
Imports System.IO
Imports WebEye.Controls.WinForms.WebCameraControl
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System
Imports System.Runtime.InteropServices.Marshal


Public Class frm_CameraCapture
    ''' <summary>
    ''' File name number of the next recorded frame; it is reset to 0 before each capture, so frames
    ''' start at 0.bmp.
    ''' </summary>
    Dim imgCount As Integer = 0
    Dim recordtime As Integer = 0
    ''' <summary>
    ''' Seconds and MiliSec hold the parsed target time; SecondsCount and MiliSecCount hold the
    ''' elapsed count, with MiliSecCount rising by 10 per tick and rolling over at 120.
    ''' </summary>
    Dim Seconds, MiliSec, SecondsCount, MiliSecCount As Int16
    Private ScStr As String = ""
    Private McStr As String = ""


    ''' <summary>
    ''' Filled in the same order as ComboBox1's items, so the selected index picks the matching
    ''' camera id.
    ''' </summary>
    Private CameraArr As New List(Of WebEye.Controls.WinForms.WebCameraControl.WebCameraId)
    Private Sub frm_CameraCapture_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        NewCapture()
        ' The single-picture modes take no duration, so the time entry and its label are hidden.
        If CaptureType = 2 Or CaptureType = 4 Then
            txt_RecordTime.Visible = False
            lbl_RecordTime.Visible = False
        End If
    End Sub


    Private Sub btn_StartRecording_Click(sender As Object, e As EventArgs) Handles btn_StartRecording.Click
        ' Deletes what it can in GifImgs and resets the counters, so frames left from earlier
        ' never join this capture.
        ReNewCapture()
        If CaptureType = 2 Or CaptureType = 4 Then
            ' The form closes right after, and TakeImage.bmp stays in GifImgs because neither
            ' close path deletes files.
            TakeAPicture()
            btn_back_Click(sender, e)
        ElseIf CaptureType = 3 Then
            Dim TimeArr() As String
            ' The text must be "number:number"; otherwise recording does not start.
            TimeArr = txt_RecordTime.Text.Split(":")
            If TimeArr.Length < 2 OrElse Not Int16.TryParse(TimeArr(0), Seconds) OrElse Not Int16.TryParse(TimeArr(1), MiliSec) Then
                Return
            End If

            PictureBoxShowItem.Image = Nothing
            Timer1.Start()
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Try
            ' A failed grab is ignored, but imgCount still rises and leaves a gap in the
            ' numbering; the numeric sort later still keeps the frames in order.
            Using frame As Bitmap = WebCameraControl1.GetCurrentImage
                frame.Save(Directory.GetCurrentDirectory + "/GifImgs/" + imgCount.ToString + ".bmp")
            End Using
        Catch ex As Exception
        End Try
        imgCount = imgCount + 1
        MiliSecCount = MiliSecCount + 10
        If MiliSecCount = 120 Then
            SecondsCount = SecondsCount + 1
            MiliSecCount = 0
        End If
        If SecondsCount > 9 Then
            ScStr = SecondsCount.ToString
        Else
            ScStr = "0" & SecondsCount.ToString
        End If
        ' "/" gives a Double, so the label shows half the count: MiliSecCount 10 gives "05", 30
        ' gives "15" and 110 gives "55", while 0 gives "00".
        If (MiliSecCount / 2) > 0 Then
            If (MiliSecCount / 2) > 9 Then
                McStr = (MiliSecCount / 2).ToString
            Else
                McStr = "0" & (MiliSecCount / 2).ToString
            End If
        Else
            McStr = "00"
        End If
        lbl_RecordTime.Text = ScStr & ":" & McStr
        ' With "03:00" this stops when SecondsCount = 3 and MiliSecCount = 0, after 36 ticks.
        ' Any other MiliSec stops at the first tick that reaches or passes the entered time.
        If SecondsCount * 120 + MiliSecCount >= Seconds * 120 + MiliSec Then
            lbl_RecordTime.Text = txt_RecordTime.Text
            Timer1.Stop()
            Dim ListOfImgs = New List(Of Bitmap)
            Dim ListOfImgs2 = New List(Of Bitmap)
            Dim d As New IO.DirectoryInfo(Directory.GetCurrentDirectory + "/GifImgs")

            Dim Images() As IO.FileInfo = d.GetFiles("*.bmp")

            ' Plain name order would put 10.bmp before 2.bmp; FileNameComparer orders by the
            ' number, so the GIF frames follow capture order.
            Array.Sort(Images, New FileNameComparer)
            For Each img As IO.FileInfo In Images
                Dim smallFrame As Bitmap
                ' Image.FromFile keeps its file open until disposed, so each frame is copied into
                ' a new Bitmap inside Using and the file is freed at once. The same file is read
                ' twice, once for the 110x110 copy and once for the 480x640 copy.
                Using src As Image = Image.FromFile(Directory.GetCurrentDirectory + "/GifImgs/" + img.Name)
                    smallFrame = New Bitmap(src, 110, 110)
                End Using
                ListOfImgs.Add(smallFrame)

                Dim largeFrame As Bitmap
                Using src2 As Image = Image.FromFile(Directory.GetCurrentDirectory + "/GifImgs/" + img.Name)
                    largeFrame = New Bitmap(src2, 480, 640)
                End Using
                ListOfImgs2.Add(largeFrame)


            Next
            FinishCapture()

            Try
                ' Releases the image shown before, so its file is no longer held; the Try hides
                ' the error when nothing is shown.
                PictureBoxShowItem.Image.Dispose()
            Catch ex As Exception
            End Try
            PictureBoxShowItem.Image = Nothing

            Try
                ' Opens and at once releases the file; if it does not exist yet, the error is
                ' ignored.
                Dim destImg = System.Drawing.Bitmap.FromFile(Directory.GetCurrentDirectory + "\GifImgs\ItemImg.gif")
                destImg.Dispose()
            Catch ex As Exception
            End Try

            SaveAnimatedGif(ListOfImgs, Directory.GetCurrentDirectory + "\GifImgs\ItemImg.gif")
            ' The preview keeps ItemImg.gif open until the image is disposed, which
            ' btn_back_Click, NewCapture and ReNewCapture do.
            PictureBoxShowItem.Image = System.Drawing.Bitmap.FromFile(Directory.GetCurrentDirectory + "\GifImgs\ItemImg.gif")

            Try
                Dim destImg = System.Drawing.Bitmap.FromFile(Directory.GetCurrentDirectory + "\GifImgs\ItemView.gif")
                destImg.Dispose()
            Catch ex As Exception
            End Try
            SaveAnimatedGif(ListOfImgs2, Directory.GetCurrentDirectory + "\GifImgs\ItemView.gif")
            ' The scaled frames were only needed for encoding.
            For Each bmp In ListOfImgs
                bmp.Dispose()
            Next
            For Each bmp In ListOfImgs2
                bmp.Dispose()
            Next
            FinishCapture()
        End If
    End Sub

    ''' <summary>
    ''' Builds an animated GIF by hand from GDI+'s single-frame GIF encodings. It writes the first
    ''' 13 bytes of the first frame's encoding, then the fixed ApplicationExtension block, then each
    ''' frame's bytes as picked out by WriteGifImg, and last the final byte of the last frame's
    ''' encoding. OriginalBmps must hold at least one bitmap, because item 0 is read before the
    ''' loop. FileMode.Create overwrites any existing output file.
    ''' </summary>
    Private Sub SaveAnimatedGif(ByVal OriginalBmps As List(Of Bitmap), ByVal ouputGifFile As String)
        Dim ApplicationExtension() As Byte = New Byte() {&H21, &HFF, &HB, _
                                                         &H4E, &H45, &H54, &H53, &H43, &H41, &H50, &H45, &H32, &H2E, &H30, _
                                                         &H3, &H1, &H0, &H0, &H0}
        Dim B As Byte()
        Dim fI As Integer

        Try
            Dim destImg = System.Drawing.Bitmap.FromFile(ouputGifFile)
            destImg.Dispose()
        Catch ex As Exception
        End Try

        Dim MMs As New MemoryStream
        Dim MBr As New BinaryReader(MMs)
        Dim FBr As New BinaryWriter(New FileStream(ouputGifFile, FileMode.Create))

        OriginalBmps(0).Save(MMs, Drawing.Imaging.ImageFormat.Gif)
        B = MMs.ToArray
        ' Keeps only the bits of byte 10 that are set in &H78 before the header is copied.
        B(10) = B(10) And &H78
        FBr.Write(B, 0, 13)
        FBr.Write(ApplicationExtension)

        ' The first frame is written here, so the loop skips index 0 through fI.
        WriteGifImg(B, FBr)
        fI = 0
        For Each BM In OriginalBmps
            If fI > 0 Then
                ' Truncating the stream makes ToArray return only this frame's encoding, not the
                ' earlier ones.
                MMs.SetLength(0)
                BM.Save(MMs, Drawing.Imaging.ImageFormat.Gif)
                B = MMs.ToArray
                WriteGifImg(B, FBr)
            End If
            fI += 1
        Next
        ' After the loop B holds the last frame's encoding, and its final byte ends the output.
        FBr.Write(B(B.Length - 1))
        FBr.Close()
        FBr.Dispose()
        FBr.Dispose()
        MMs.Dispose()

    End Sub

    ''' <summary>
    ''' Patches three bytes of one single-frame encoding, then writes three fixed ranges: 18 bytes
    ''' from offset 781, 768 bytes from offset 13, and everything from offset 799 except the last
    ''' byte. B must be at least 800 bytes long, and it is changed in place.
    ''' </summary>
    Private Sub WriteGifImg(ByVal B As Byte(), ByVal BW As BinaryWriter)
        Dim D As Integer = 90
        ' D / 10 is 9.0, so S is 9, and on a little-endian machine SB is {9, 0}, which goes into
        ' B(785) and B(786).
        Dim S As Short = Math.Round(D / 10)
        Dim SB() As Byte = BitConverter.GetBytes(S)
        B(785) = SB(0)
        B(786) = SB(1)
        B(798) = B(798) Or &H87
        BW.Write(B, 781, 18)
        BW.Write(B, &HD, 768)
        BW.Write(B, 799, B.Length - 800)

    End Sub

    ''' <summary>
    ''' Errors while stopping the camera are swallowed, so closing goes ahead regardless.
    ''' </summary>
    Private Sub frm_CameraCapture_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            WebCameraControl1.StopCapture()
            FinishCapture()

        Catch ex As Exception
        End Try


    End Sub

    Private Sub btn_back_Click(sender As Object, e As EventArgs) Handles btn_back.Click
        ' FinishCapture only opens and releases files; nothing is deleted here.
        FinishCapture()

        Try
            PictureBoxShowItem.Image.Dispose()
        Catch ex As Exception
        End Try
        PictureBoxShowItem.Image = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on load: fills the device list, empties or creates GifImgs and resets the counters. If
    ''' any step throws, it shows the message looked up by the Plzconnectthecamera key.
    ''' </summary>
    Private Sub NewCapture()

        Try
            PictureBoxShowItem.Image.Dispose()
        Catch ex As Exception
        End Try
        PictureBoxShowItem.Image = Nothing

        lbl_RecordTime.Text = "00:00"
        ComboBox1.Items.Clear()
        Try
            For Each Camera In WebCameraControl1.GetVideoCaptureDevices
                CameraArr.Add(Camera)
                ComboBox1.Items.Add(Camera.Name)
            Next

            If ComboBox1.Items.Count > 0 Then
                ' Setting the selection raises SelectedIndexChanged, which starts the preview on
                ' the first camera.
                ComboBox1.SelectedItem = ComboBox1.Items(0)
            End If
            imgCount = 0


            If Directory.Exists(Directory.GetCurrentDirectory + "\GifImgs") Then
                Dim d As New IO.DirectoryInfo(Directory.GetCurrentDirectory + "\GifImgs")
                Dim Images() As String = System.IO.Directory.GetFiles(Directory.GetCurrentDirectory + "\GifImgs", "*.*",
                                                                      SearchOption.TopDirectoryOnly)
                For Each img As String In Images
                    ' Each file is opened and released before it is deleted; a file that cannot be
                    ' deleted is left in place and the loop goes on.
                    Try
                        Dim destImg = System.Drawing.Bitmap.FromFile(img)
                        destImg.Dispose()
                        File.Delete(img)
                    Catch ex As Exception
                    End Try
                Next
            Else
                Directory.CreateDirectory(Directory.GetCurrentDirectory + "\GifImgs")
            End If

            imgCount = 0
            recordtime = 0
            Seconds = 0
            MiliSec = 0
            SecondsCount = 0
            MiliSecCount = 0
        Catch ex As Exception

            Dim msg = New frm_Msg(ChangeMessages("Plzconnectthecamera"), False, 0)
            msg.ShowDialog()
            msg.Dispose()

        End Try
    End Sub

    ''' <summary>
    ''' Does the same image release, folder cleanup and counter reset as NewCapture, without
    ''' touching the device list; it runs before every capture.
    ''' </summary>
    Private Sub ReNewCapture()
        Try
            PictureBoxShowItem.Image.Dispose()
        Catch ex As Exception
        End Try
        PictureBoxShowItem.Image = Nothing
        lbl_RecordTime.Text = "00:00"

        imgCount = 0
        If Directory.Exists(Directory.GetCurrentDirectory + "\GifImgs") Then
            Dim d As New IO.DirectoryInfo(Directory.GetCurrentDirectory + "\GifImgs")
            Dim Images() As String = System.IO.Directory.GetFiles(Directory.GetCurrentDirectory + "\GifImgs", "*.*",
                                                                  SearchOption.TopDirectoryOnly)
            For Each img As String In Images
                Try
                    Dim destImg = System.Drawing.Bitmap.FromFile(img)
                    destImg.Dispose()
                    File.Delete(img)
                Catch ex As Exception
                End Try
            Next
        End If

        imgCount = 0
        recordtime = 0
        Seconds = 0
        MiliSec = 0
        SecondsCount = 0
        MiliSecCount = 0
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' CameraArr and ComboBox1's items share indices, so the chosen name maps to its id.
        WebCameraControl1.StartCapture(CameraArr(ComboBox1.SelectedIndex))
    End Sub

    ''' <summary>
    ''' Opens and releases every file in GifImgs without deleting any, and ignores failures.
    ''' </summary>
    Private Sub FinishCapture()
        If Directory.Exists(Directory.GetCurrentDirectory + "\GifImgs") Then
            Dim d As New IO.DirectoryInfo(Directory.GetCurrentDirectory + "\GifImgs")
            Dim Images() As String = System.IO.Directory.GetFiles(Directory.GetCurrentDirectory + "\GifImgs", "*.*",
                                                                  SearchOption.TopDirectoryOnly)
            For Each img As String In Images
                Try
                    Dim destImg = System.Drawing.Bitmap.FromFile(img)
                    destImg.Dispose()
                Catch ex As Exception
                End Try
            Next
        End If

    End Sub

    Private Sub TakeAPicture()
        Try
            Using frame As Bitmap = WebCameraControl1.GetCurrentImage
                frame.Save(Directory.GetCurrentDirectory + "/GifImgs/TakeImage.bmp")
            End Using
        Catch ex As Exception
        End Try
        ' CaptureType 2 shows a 110x110 copy and 4 shows a 581x451 copy; any other value saves the
        ' still but shows nothing.
        If CaptureType = 2 Then
            Dim scaledImage As Bitmap
            Using img As Image = Image.FromFile(Directory.GetCurrentDirectory + "/GifImgs/TakeImage.bmp")
                scaledImage = New Bitmap(img, 110, 110)
            End Using
            PictureBoxShowItem.Image = scaledImage
        ElseIf CaptureType = 4 Then
            Dim scaledImage As Bitmap
            Using img As Image = Image.FromFile(Directory.GetCurrentDirectory + "/GifImgs/TakeImage.bmp")
                scaledImage = New Bitmap(img, 581, 451)
            End Using
            PictureBoxShowItem.Image = scaledImage
        End If
    End Sub

    ''' <summary>
    ''' Orders FileInfo entries by name, comparing the first digit run of each name as a number.
    ''' </summary>
    Public Class FileNameComparer
        Implements IComparer
        Private reD As New System.Text.RegularExpressions.Regex("\d+")
        Private reS As New System.Text.RegularExpressions.Regex("\D+")

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim fix As IO.FileInfo = DirectCast(x, IO.FileInfo)
            Dim fiy As IO.FileInfo = DirectCast(y, IO.FileInfo)
            If fix.Name = fiy.Name Then
                Return 0
            Else
                If reD.IsMatch(fix.Name) AndAlso reD.IsMatch(fiy.Name) Then
                    ' The key is the first non-digit run, then the first digit run padded to 20
                    ' digits, then the whole name. For 2.bmp and 10.bmp the keys start ".bmp…02"
                    ' and ".bmp…10", so 2.bmp sorts first, and the full name settles any ties.
                    Dim sdx As String = reS.Match(fix.Name).Value & reD.Match(fix.Name).Value.PadLeft(20, "0") & fix.Name
                    Dim sdy As String = reS.Match(fiy.Name).Value & reD.Match(fiy.Name).Value.PadLeft(20, "0") & fiy.Name
                    If sdx > sdy Then
                        Return 1
                    ElseIf sdx < sdy Then
                        Return -1
                    Else
                        Return 0
                    End If
                Else
                    ' When either name has no digit, plain string order is used.
                    If fix.Name > fiy.Name Then
                        Return 1
                    ElseIf fix.Name < fiy.Name Then
                        Return -1
                    Else
                        Return 0
                    End If
                End If

            End If
        End Function

    End Class

End Class
