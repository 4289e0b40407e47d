''' <summary>
''' Shows a dialog that lists branches fetched through POSBuissnes.Rest.GetBranches, with one row
''' per branch, and an OK button that closes it. The constructor stores the table name, key code and
''' operation in fields. The Load handler builds the rows at run time and mirrors their layout when
''' the interface language is Arabic. UpdateBranch reads the stored Operation and writes statement
''' text into the shared prvStr field.
''' </summary>
Public Class frm_CheckUpdateBranch
    Dim TableName, KeyCode, Operation As String
    Dim prvStr As String

    ''' <summary>
    ''' ChangeLayoutLanguage runs before InitializeComponent, so the designer controls are created
    ''' after the layout language has been applied.
    ''' </summary>
    Public Sub New(TableName As String, KeyCode As String, Operation As String)

        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        Me.TableName = TableName
        Me.KeyCode = KeyCode
        Me.Operation = Operation
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmCheckUpdateBranch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        Try
            dt = POSBuissnes.Rest.GetBranches()
        Catch ex As Exception
            ' If the branch list cannot be fetched, the error is shown and the dialog opens with
            ' no rows and only the OK button.
            MessageBox.Show(ex.Message)
            dt = New DataTable
        End Try
        ' Holds the top of the next row; it starts at 12 and grows by 36 per branch, so the third
        ' branch sits at 12 + 2*36 = 84.
        Dim BranchOpsIniTop As Integer = 12

        If dt.Rows.Count > 0 Then
            ' In Arabic the image sits at x=345 and the label at x=3. Otherwise the image sits at
            ' x=12 and the label at x=48, so the two sides are swapped.
            If InterfaceLanguage = InterfaceArabic Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim prvPic As New PictureBox
                    prvPic.Size = New Size(23, 23)

                    prvPic.Location = New Point(345, BranchOpsIniTop)
                    prvPic.BackgroundImage = My.Resources.loader_big_black
                    prvPic.BackgroundImageLayout = ImageLayout.Zoom
                    Dim prvlbl As New Label
                    ' Labels are named prvLabel1, prvLabel2 and so on in row order. Each label's
                    ' Tag holds that branch's BranchCS value.
                    prvlbl.Name = "prvLabel" & (i + 1)
                    prvlbl.Size = New Size(336, 23)

                    prvlbl.Location = New Point(3, BranchOpsIniTop)
                    prvlbl.TextAlign = ContentAlignment.MiddleLeft
                    prvlbl.Text = dt.Rows(i)("BranchName").ToString
                    prvlbl.Tag = dt.Rows(i)("BranchCS").ToString
                    Me.MainPanel.Controls.Add(prvPic)
                    Me.MainPanel.Controls.Add(prvlbl)
                    BranchOpsIniTop += 36
                Next
            Else
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim prvPic As New PictureBox
                    prvPic.Size = New Size(23, 23)

                    prvPic.Location = New Point(12, BranchOpsIniTop)
                    prvPic.BackgroundImage = My.Resources.loader_big_black
                    prvPic.BackgroundImageLayout = ImageLayout.Zoom
                    Dim prvlbl As New Label
                    prvlbl.Name = "prvLabel" & (i + 1)
                    prvlbl.Size = New Size(336, 23)

                    prvlbl.Location = New Point(48, BranchOpsIniTop)
                    prvlbl.TextAlign = ContentAlignment.MiddleRight
                    prvlbl.Text = dt.Rows(i)("BranchName").ToString
                    prvlbl.Tag = dt.Rows(i)("BranchCS").ToString
                    Me.MainPanel.Controls.Add(prvPic)
                    Me.MainPanel.Controls.Add(prvlbl)
                    BranchOpsIniTop += 36
                Next
            End If
        End If
        Dim prvBtn As New Button
        prvBtn.Name = "prvButton"
        prvBtn.Size = New System.Drawing.Size(336, 23)
        ' With Dock set to Bottom, the button is pinned to the bottom of the panel, so the
        ' Location computed on the next line has no effect on where it appears.
        prvBtn.Dock = DockStyle.Bottom
        prvBtn.Location = New Point(3, BranchOpsIniTop + 36)

        prvBtn.Text = "Ok"
        Me.MainPanel.Controls.Add(prvBtn)
        ' The Click handler is attached here in code because the button does not exist at design
        ' time.
        AddHandler prvBtn.Click, AddressOf btn_Click
        ' This runs last, after the generated rows and the button have been added to the panel.
        SharedFunction.ChangeLanguage(Me)
    End Sub
    Private Sub btn_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Function UpdateBranch(prvTableName As String, CS As String) As Boolean
        ' The function starts by returning False, and no later line changes that result.
        UpdateBranch = False
        Try
            prvStr = "INSERT INTO " + prvTableName + " SELECT * "

        Catch ex As Exception

        End Try
        Select Case prvTableName
            Case "SubCategories"
                Select Case Operation.ToUpper
                    Case "INSERT"
                        prvStr = "INSERT INTO "
                End Select
        End Select


    End Function
End Class
