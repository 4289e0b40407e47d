' A form for editing an order's note: Load fills the box from the first transaction row for
' OrderNo, and Save passes the text to frm_HoldTablesInsert.Note. Tapping the box starts the
' on-screen keyboard, and Save or Cancel kills it before closing. CustumerName must be set before
' the form loads, because Load reads it there. A colour button tints a car picture by averaging
' each pixel with the chosen colour.
Imports System.Diagnostics

Public Class Frm_NoteDriveThru
    Dim OrderNo As Integer

    Property CustumerName As String = ""
    Public Sub New(P_orderNo As Integer)

        InitializeComponent()
        OrderNo = P_orderNo
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        CloseKeyboard()
        Me.Close()
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        ' Empty text, or text containing "...", does nothing and leaves the form open.
        If Not txtNote.Text = "" AndAlso Not txtNote.Text.Contains("...") Then
            Dim LastNote As String = txtNote.Text
            frm_HoldTablesInsert.Note = LastNote
            CloseKeyboard()
            Me.Close()
        End If
    End Sub
    Private Sub CloseKeyboard()
        Try
            ' Ends every process named osk, not only the one this form started.
            For Each proc As Process In Process.GetProcessesByName("osk")
                proc.Kill()
            Next
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    Private Sub txt_Note_Click(sender As Object, e As EventArgs) Handles txtNote.Click
        txtNote.Focus()
        Try
            Process.Start("osk.exe")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Frm_NoteDriveThru_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim Dt As DataTable
        Dt = POSBuissnes.ScreenTransactions.Get_TransByTableNo(OrderNo)
        If Dt.Rows.Count > 0 Then
            ' Only the first row's Notes column is used.
            txtNote.Text = Dt.Rows(0).Item("Notes")
        End If

        originalImage = My.Resources.CarImageNote ' Set the image resource here
        PictureBox1.Image = originalImage
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

        ' Any name other than "Cash" replaces the loaded note and is saved at once, so the form
        ' closes while it is still loading.
        If CustumerName <> "" And CustumerName <> "Cash" Then
            txtNote.Text = CustumerName
            btn_Save_Click(sender, e)
        End If
    End Sub


    Private colorDialog As New ColorDialog()
    Private originalImage As Bitmap ' The original image to colorize

    Private Function TintImage(source As Bitmap, overlayColor As Color) As Bitmap
        Dim result As New Bitmap(source.Width, source.Height)

        For x As Integer = 0 To source.Width - 1
            For y As Integer = 0 To source.Height - 1
                Dim sourcePixel As Color = source.GetPixel(x, y)

                ' Preserve transparent pixels
                If sourcePixel.A = 0 Then
                    result.SetPixel(x, y, Color.Transparent)
                Else
                    ' Blend the pixel color with the overlay color
                    Dim blendedR As Integer = (CInt(sourcePixel.R) + CInt(overlayColor.R)) \ 2
                    Dim blendedG As Integer = (CInt(sourcePixel.G) + CInt(overlayColor.G)) \ 2
                    Dim blendedB As Integer = (CInt(sourcePixel.B) + CInt(overlayColor.B)) \ 2

                    result.SetPixel(x, y, Color.FromArgb(sourcePixel.A, blendedR, blendedG, blendedB))
                End If
            Next
        Next

        Return result
    End Function

    Private Sub btnColor_Click(sender As Object, e As EventArgs) Handles btnColor.Click
        If colorDialog.ShowDialog() = DialogResult.OK Then
            Dim selectedColor As Color = colorDialog.Color
            ' Tinting always starts from originalImage, so picking colours again does not stack
            ' the tints.
            Dim coloredImage As Bitmap = TintImage(originalImage, selectedColor)
            Dim previousImage As Image = PictureBox1.Image
            PictureBox1.Image = coloredImage
            ' Only earlier tinted bitmaps are disposed, because originalImage is reused for every
            ' tint.
            If previousImage IsNot Nothing AndAlso previousImage IsNot originalImage Then
                previousImage.Dispose()
            End If
        End If
    End Sub

End Class
