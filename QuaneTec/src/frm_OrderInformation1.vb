' Shows a customer-facing order display with a grid of order lines, labels for the subtotal,
' discount, tax, service and total, and a picture area. setDataaSourceForGridView is the entry
' point. An empty table hides the form and zeroes the totals. Otherwise it binds the grid, and the
' first row picks the picture: an approval image for a discount line, a product image named by
' P_ID, or, when P_ID is empty, the advertising path. Each picture change goes through
' SetScreenImage, which disposes the image it replaces.
Imports System.IO

Public Class frm_OrderInformation1
    Dim dv As DataView
    Dim fs As FileStream
    Dim CopmNm As String = ""
    ''' <summary>
    ''' Parent of the working directory; product, points and ADV images resolve here, while
    ''' Approve.png resolves against the working directory itself.
    ''' </summary>
    Dim mypath As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
    ''' <summary>
    ''' Untyped shared flag; while False, each data update hides both point pictures.
    ''' </summary>
    Shared Property IsVisible = False
    Dim dtOrderInformation As DataTable
    ''' <summary>
    ''' ChangeLayoutLanguage runs before InitializeComponent here and again on Load.
    ''' </summary>
    Sub New(Optional ByVal _CopmNm As String = "")
        ' This call is required by the designer.
        ChangeLayoutLanguage()
        InitializeComponent()
        CopmNm = _CopmNm
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Sub setDataaSourceForGridView(ByVal dtOrder As DataTable, ByVal SelectedRowIndex As Integer, ByVal SubTotal As String _
                            , ByVal DISCUNTTOTAL As String, ByVal TAXTOTAL As String, ByVal SERVICETOTAL As String, ByVal Total As String, Optional ByVal CustomerNm As String = "",
                                  Optional ByVal _LastInvRest As String = "")
        If IsVisible = False Then
            Me.PicPoints.Visible = False
            Me.PicPoint1.Visible = False

        End If

        If dtOrder.Rows.Count > 0 Then

            Me.Show()
            Me.nformationOFOrdersGV.DataSource = dtOrder
            ' An index outside the grid's rows throws here and is swallowed, so the update still
            ' carries on.
            Try

                Me.nformationOFOrdersGV.Rows(SelectedRowIndex).Selected = True
            Catch ex As Exception

            End Try

            Me.lblSubTotal.Text = SubTotal
            Me.lbl_DISCUNTTOTAL.Text = DISCUNTTOTAL
            Me.lblTAXTOTAL.Text = TAXTOTAL
            Me.lblSERVICETOTAL.Text = SERVICETOTAL
            Me.btn_TotalCustDisp.Text = Total
            Try
                ' Only the first row decides the picture; an ItemName containing "DA_" marks a
                ' discount line.
                If dtOrder.Rows(0)("ItemName").ToString.Contains("DA_") Then
                    ' Invoke runs the picture and label update on the form's UI thread.
                    Me.Invoke(Sub()
                                  Me.lblGot.Visible = True

                                  ' Discount is a fraction, so 0.15 shows "You got discount 15%".
                                  Me.lblGot.Text = "You got discount " & dtOrder.Rows(0)("Discount") * 100 & "%"
                                  ' Copying into a new Bitmap lets the stream close, because an
                                  ' image from FromStream needs its stream open for its whole
                                  ' life.
                                  Using fs As New System.IO.FileStream(System.IO.Directory.GetCurrentDirectory & "\Images\Approve.png", System.IO.FileMode.Open, System.IO.FileAccess.Read)
                                      Using img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                                          SetScreenImage(New Bitmap(img))
                                      End Using
                                  End Using
                                  Me.imgDisplayScreen.BackgroundImageLayout = ImageLayout.Stretch
                              End Sub)

                Else
                    Me.Invoke(Sub()
                                  Me.lblGot.Visible = False

                                  Me.lblGot.Text = ""
                                  ' An empty P_ID falls through to the advertising image.
                                  setDisplayScreenImage(dtOrder.Rows(0)("P_ID"))
                              End Sub)

                End If

            Catch ex As Exception

            End Try

        Else
            Me.Hide()
            Me.lblSubTotal.Text = "0.0"
            Me.lbl_DISCUNTTOTAL.Text = "0.0"
            Me.btn_TotalCustDisp.Text = "  Total 0.0 JD"
            Me.lblSERVICETOTAL.Text = "0.0"
            Me.lblTAXTOTAL.Text = "0.0"
        End If
    End Sub

    Private Sub frmOrderInformation_Load(sender As Object, e As EventArgs) Handles Me.Load
        ChangeLayoutLanguage()
        ChangeLanguage(Me)
        ChangeLanguageGrid(Me.nformationOFOrdersGV)
        Me.Location = New Point(DisplayCustomerScreenPositionX, DisplayCustomerScreenPositionY)
        If bPriceTypeIsWithTax = True Then
            ' With tax-inclusive pricing Col_Column2 is hidden; Col_UnitPriceWithTDS stays visible
            ' either way.
            Me.nformationOFOrdersGV.Columns("Col_Column2").Visible = False
            Me.nformationOFOrdersGV.Columns("Col_UnitPriceWithTDS").Visible = True
        Else
            Me.nformationOFOrdersGV.Columns("Col_Column2").Visible = True
            Me.nformationOFOrdersGV.Columns("Col_UnitPriceWithTDS").Visible = True
        End If
        Me.TopMost = False
    End Sub
    Dim numberOfFiles As Integer = 0

    Dim cnt As Short = 0
    Dim LastOrderInv As Integer = 0
    Dim LastInvRest As Integer = 0
    Dim ArrFilesName As String()
    Dim imagePath As String = ""
    Private Sub setDisplayScreenImage(ByVal ImageName As String)
        If ImageName <> "" Then
            Try
                ' FromFile keeps the file locked until the image is disposed, which SetScreenImage
                ' does on the next change.
                SetScreenImage(System.Drawing.Image.FromFile(mypath.FullName & "\Images\Products\views\" & ImageName))
            Catch ex As Exception
                Me.imgDisplayScreen.Image = Nothing
            End Try
        Else
            DisplayImageFromADV()
        End If

    End Sub
    Private Sub DisplayImageFromADV()

        Try

            ' Moves to the next ADV file only when LastInvRest differs from the last value used;
            ' otherwise the same imagePath is shown again.
            If numberOfFiles <> 0 And Not LastOrderInv = LastInvRest Then

                imagePath = Path.Combine(mypath.FullName, "ADV", ArrFilesName(cnt))
                SetScreenImage(System.Drawing.Image.FromFile(imagePath))

                cnt += 1
                ' Wraps the index: with three files, showing index 2 makes cnt 3, which resets to
                ' 0.
                If cnt > numberOfFiles - 1 Then
                    cnt = 0
                End If
                LastOrderInv = LastInvRest
            ElseIf LastOrderInv = LastInvRest And imagePath <> "" Then
                SetScreenImage(System.Drawing.Image.FromFile(imagePath))
            End If
        Catch ex As Exception
            Me.imgDisplayScreen.Image = Nothing
            ' After any load failure the rotation restarts from the first file.
            cnt = 0

        End Try
    End Sub

    Private Sub SetScreenImage(ByVal img As System.Drawing.Image)
        Dim old As System.Drawing.Image = Me.imgDisplayScreen.Image
        Me.imgDisplayScreen.Image = img
        ' The identity check keeps the image just assigned from being disposed when the same
        ' object is passed again.
        If old IsNot Nothing AndAlso old IsNot img Then old.Dispose()
    End Sub

    Sub setimagePayed(ByVal TShow As Boolean)
        ' Both point pictures become visible even when TShow is False; only PicPoints is left
        ' blank then.
        Me.PicPoints.Image = Nothing
        Me.PicPoints.Visible = True

        Me.PicPoint1.Visible = True
        If TShow Then

            Try
                ' The file is copied into a Bitmap before the stream closes, so the image outlives
                ' the stream.
                fs = New FileStream(mypath.FullName & "\Images\PointsLarge.jpg", FileMode.Open, FileAccess.Read)
                Using img As System.Drawing.Image = Image.FromStream(fs)
                    Me.PicPoints.Image = New Bitmap(img)
                End Using
                fs.Close()
                Me.PicPoint1.Image = System.Drawing.Image.FromFile(mypath.FullName & "\Images\CreditCardAnimation.gif")


            Catch ex As Exception

            End Try
            TShow = False
        Else
            Me.PicPoints.Image = Nothing
        End If
    End Sub

    Public Sub ShowKeyPad()
        ' The form is sent back so the modal password dialog, opened at the same screen position,
        ' shows above it.
        Me.SendToBack()
        Dim frm As New frm_Password(False)
        frm.Location = New Point(DisplayCustomerScreenPositionX, DisplayCustomerScreenPositionY)
        frm.ShowDialog()
    End Sub
End Class
