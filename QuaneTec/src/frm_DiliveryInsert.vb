' Shows one button per hold slot, loaded from the ordinary hold data or from the purchase hold
' data depending on bIsPurchaseHold, which must be set before the form loads. Free slots get an
' image, a label and a click handler. Occupied slots read "Used" and are disabled. Clicking a free
' slot stores its one-based position in nTableNumber and closes the form, so the caller reads
' nTableNumber afterwards and -1 means nothing was picked. Loading also fills the totals label,
' whose visibility the constructor sets.
Imports System.IO

Public Class frm_DiliveryInsert

    Public nTableNumber As Integer = -1
    Private oHold_Table As POSBuissnes.Hold_Table
    Dim NumberOfLayers As Integer = 3
    Dim LayerIndex As Integer = 1
    Dim StartX As Integer = 3
    Dim StartY As Integer = 3
    Dim SkipX = 113
    Dim SkipY = 130
    Dim LocationPanel As Integer = 3
    Public TotalFlavors As Double = 0
    Public sNewName As String = String.Empty
    Private EnableCallCreatFlavers As Boolean
    Dim mypath As New System.IO.DirectoryInfo(System.IO.Path.Combine(Environment.CurrentDirectory, ".."))
    Public bIsPurchaseHold As Boolean = False
    ''' <summary>
    ''' ShowTotals controls both the total caption and its value label; the layout language is
    ''' switched before the designer controls are built.
    ''' </summary>
    Sub New(ShowTotals As Boolean)
        SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
        Label1.Visible = ShowTotals
        lblTableTotalValue.Visible = ShowTotals
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub DynamicbtnTableHold_Click(sender As Object, e As EventArgs)
        Dim BtnClicked As New Button
        BtnClicked = CType(sender, Button)
        ' Buttons are named "H" plus a one-based index, so "H3" becomes 3 through implicit
        ' conversion to Integer.
        nTableNumber = BtnClicked.Name.ToString.Replace("H", "")
        Me.Close()
    End Sub
    Sub CreatFlavers()
        Try
            Dim flp_Holds As New FlowLayoutPanel
            flp_Holds.AutoSize = True
            flp_Holds.Location = New Point(3, 3)
            flp_Holds.Name = "flpHoldTable"
            flp_Holds.Size = New Size(904, 130)
            Dim dt_Holds As New DataTable
            If Not bIsPurchaseHold Then
                Dim holdTableData As New POSBuissnes.Hold_Table
                dt_Holds = holdTableData.Set_DTable()
            Else
                dt_Holds = POSBuissnes.Hold_Table.Get_PurchaseHoldTable()

            End If
            Dim groupBox As New GroupBox
            groupBox.Location = New System.Drawing.Point(StartX, StartY)
            groupBox.TabStop = False
            Dim i As Integer = 0
            For i = 0 To dt_Holds.Rows.Count - 1
                Dim btn_holds As New Button
                btn_holds.Font = New System.Drawing.Font("Tahoma", 8.0!)
                btn_holds.Size = New System.Drawing.Size(95, 93)
                btn_holds.TabIndex = i
                btn_holds.TextAlign = ContentAlignment.MiddleCenter
                ' A false Hold_Status marks the slot as free and selectable.
                If Not dt_Holds.Rows(i)("Hold_Status") Then
                    Try
                        ' The image path is relative to the parent of the current directory; if
                        ' loading fails, the button just has no image.
                        Dim btnImage As System.Drawing.Image = System.Drawing.Image.FromFile(mypath.FullName & "\Images\Delivery.jpg")
                        btn_holds.BackgroundImage = btnImage
                        btn_holds.FlatStyle = System.Windows.Forms.FlatStyle.Standard
                    Catch ex As Exception
                        btn_holds.FlatStyle = System.Windows.Forms.FlatStyle.Standard
                    End Try
                    btn_holds.Text = modGame.LetterInTheHold & dt_Holds.Rows(i)("Hold_Number")
                    btn_holds.Name = "H" & (i + 1).ToString
                    ' The slot matching modGame.HoldNumber is shown bold and red.
                    If modGame.HoldNumber = i + 1 Then

                        btn_holds.Font = New Font("Tahoma", 10, FontStyle.Bold)
                        btn_holds.ForeColor = Color.Red
                    End If

                Else
                    btn_holds.Text = "Used"
                    btn_holds.Enabled = False
                End If
                ' Example: for i = 7, X = 3 + 3 * 2 = 9 and 7 / 5 = 1.4 formats as "1", so Y = 3 +
                ' 130 * 1 = 133.
                btn_holds.Location = New Point(StartX + (StartX * (i Mod 5)), StartY + SkipY * (i / 5).ToString("N0"))
                AddHandler btn_holds.Click, AddressOf DynamicbtnTableHold_Click
                ' Only ordinary holds carry the IsOrder value in Tag.
                If Not bIsPurchaseHold Then btn_holds.Tag = dt_Holds.Rows(i)("IsOrder").ToString
                flp_Holds.Controls.Add(btn_holds)
            Next
            flpDTables.Controls.Add(flp_Holds)
            LayerIndex += 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frm_DiliveryInsert_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    Private Sub frmHoldTablesInsert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CreatFlavers()

        Try
            Dim tblSum As DataTable = POSBuissnes.Hold_Table.GetSumOfTablesDValues
            If tblSum.Rows.Count > 0 Then
                ' Val turns non-numeric text into 0, and the sum is shown with three decimals.
                lblTableTotalValue.Text = Val(tblSum.Rows(0).Item(0).ToString).ToString("0.000")
            End If
        Catch ex As Exception

        End Try
        ' Language is applied after the dynamic buttons exist, so it reaches the whole form.
        SharedFunction.ChangeLanguage(Me)

    End Sub
End Class
