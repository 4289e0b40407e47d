' Edits the rows of the Screens table in a grid and writes them back. Load fills the grid from
' that table and binds the point column to the points of sale for the current company and branch.
' While the user edits, the end-of-edit handler stops next, previous and position values from
' repeating. Save asks for confirmation, checks that no row leaves those three cells empty, and
' only then updates each row in turn. Closing the form, including through the back button, passes
' the form and its MDI parent to VisibleBtn.
Imports POSBuissnes

Public Class frm_ScreensSettings

    Private Sub frmScreensSettings_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, whether it comes from the back button or from the window's own
        ' close box.
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    Public Sub New()
        ' Called before InitializeComponent, so it runs before any designer control exists.
        ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Private Sub frmScreensSettings_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    End Sub
    Private Sub frmScreensSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ChangeLanguage(Me)

        ChangeLanguageGrid(Me.GV_ScreensSettings)


        Dim Acc As New POSBuissnes.A_SharedClass
        Dim companyInfo As A_SharedClass.stCompanyInfo = Acc.Get_CompanyInfo()

        ' Centers the form in the working area of the screen it is on. For example, with a working
        ' area at Top 0 and Height 1040 and a form 600 high, Top = 0 + CInt(520 - 300) = 220.
        Dim r = Screen.FromControl(Me).WorkingArea
        Top = r.Top + CInt(r.Height / 2 - Height / 2)
        Left = r.Left + CInt(r.Width / 2 - Width / 2)

        Dim dt As New DataTable
        Dim Dt_Points As New DataTable

        ' If either query throws, the message is shown and Load returns early. The grid then stays
        ' empty and the point column stays unbound, so Save has no rows to write.
        Try
            dt = ScreensSettings.GetScrrensSettings("SELECT * FROM Screens")
            Dt_Points = PointOfSales.GetAll_Points_InformationsInformations(companyInfo.compId, companyInfo.branchId)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        Col_PointName.DataSource = Dt_Points
        ' The point's number is shown: Mono's combo cell keeps the shown text as its value, which Save reads.
        Col_PointName.DisplayMember = "Point_ID"
        Col_PointName.ValueMember = "Point_ID"
        If dt.Rows.Count > 0 Then


            ' The table's field order differs from the grid's column order, so each cell is copied
            ' by index. Field 8 is not shown. Field 5 goes through CBool for column 8, which
            ' throws unless its text is a Boolean word or a number.
            For i As Integer = 0 To dt.Rows.Count - 1
                GV_ScreensSettings.Rows.Add()
                GV_ScreensSettings.Item(0, i).Value = dt.Rows(i)(0).ToString
                GV_ScreensSettings.Item(1, i).Value = dt.Rows(i)(4).ToString
                GV_ScreensSettings.Item(2, i).Value = dt.Rows(i)(1).ToString
                GV_ScreensSettings.Item(3, i).Value = dt.Rows(i)(2).ToString
                GV_ScreensSettings.Item(4, i).Value = dt.Rows(i)(3).ToString
                GV_ScreensSettings.Item(5, i).Value = dt.Rows(i)(6).ToString
                GV_ScreensSettings.Item(6, i).Value = dt.Rows(i)(7).ToString
                GV_ScreensSettings.Item(7, i).Value = dt.Rows(i)(9).ToString
                GV_ScreensSettings.Item(8, i).Value = CBool(dt.Rows(i)(5).ToString)
                GV_ScreensSettings.Item(9, i).Value = dt.Rows(i)(10).ToString
            Next
        End If
        ' In auto-repair mode the centering above is overridden: X is kept and the form is moved
        ' to the top edge of the screen.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        If GV_ScreensSettings.RowCount > 0 Then

            ' MessageBox returns a DialogResult that is stored as a MsgBoxResult. Both enums give
            ' Yes the value 6, so the comparison below still matches.
            Dim s As MsgBoxResult = MessageBox.Show(Environment.NewLine + "" & ChangeMessages("DoyouSuretoEditProcess"), ChangeMessages("EditInformation"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)


            If s = MsgBoxResult.Yes Then
                ' Every row is checked before any is written. Checking stops at the first row
                ' with an empty key cell, so nothing is saved in that case.
                For i As Integer = 0 To GV_ScreensSettings.RowCount - 1
                    If GV_ScreensSettings.Rows.Item(i).Cells("Col_Next").Value.ToString = "" Then
                        If InterfaceLanguage = InterfaceArabic Then
                            Dim frm As New frm_Msg(ChangeMessages("Pleasedonotleaveemptycells"), False, 0)
                            frm.ShowDialog()
                        Else
                            Dim frm As New frm_Msg(ChangeMessages("Pleasedonotleaveemptycells"), False, 0)
                            frm.ShowDialog()
                        End If
                        Exit Sub
                    ElseIf GV_ScreensSettings.Rows.Item(i).Cells("Col_Prev").Value.ToString = "" Then
                        If InterfaceLanguage = InterfaceArabic Then
                            Dim frm As New frm_Msg(ChangeMessages("Pleasedonotleaveemptycells"), False, 0)
                            frm.ShowDialog()
                        Else
                            Dim frm As New frm_Msg(ChangeMessages("Pleasedonotleaveemptycells"), False, 0)
                            frm.ShowDialog()
                        End If
                        Exit Sub
                    ElseIf GV_ScreensSettings.Rows.Item(i).Cells("Col_Position").Value.ToString = "" Then
                        If InterfaceLanguage = InterfaceArabic Then
                            Dim frm As New frm_Msg(ChangeMessages("Pleasedonotleaveemptycells"), False, 0)
                            frm.ShowDialog()
                        Else
                            Dim frm As New frm_Msg(ChangeMessages("Pleasedonotleaveemptycells"), False, 0)
                            frm.ShowDialog()
                        End If
                        Exit Sub
                    End If
                Next
                ' Reached only after every row has passed the checks above. Each row is written by
                ' its own call, keyed by its screen number, with the point cell converted by CInt.
                For i As Integer = 0 To GV_ScreensSettings.RowCount - 1
                    ScreensSettings.UpdateScrrensSettings(GV_ScreensSettings.Rows.Item(i).Cells("Col_ScreenNo").Value.ToString, GV_ScreensSettings.Rows.Item(i).Cells("Col_ScreenDesc").Value.ToString, GV_ScreensSettings.Rows.Item(i).Cells("Col_ScreenPosX").Value.ToString, GV_ScreensSettings.Rows.Item(i).Cells("Col_ScreenPosY").Value.ToString, GV_ScreensSettings.Rows.Item(i).Cells("Col_Active").Value.ToString, GV_ScreensSettings.Rows.Item(i).Cells("Col_Next").Value.ToString, GV_ScreensSettings.Rows.Item(i).Cells("Col_Prev").Value.ToString, GV_ScreensSettings.Rows.Item(i).Cells("Col_Position").Value.ToString, CInt(GV_ScreensSettings.Rows.Item(i).Cells("Col_PointName").Value))
                Next
                ' Shown once, after all rows are written. Both language branches show the same
                ' message.
                If InterfaceLanguage = InterfaceArabic Then
                    Dim frm As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
                    frm.ShowDialog()
                Else
                    Dim frm As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
                    frm.ShowDialog()
                End If
            Else
            End If
        Else

        End If
    End Sub

    Private Sub dgvScreensSettings_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles GV_ScreensSettings.CellEndEdit
        ' Edits in columns 8 and 9 are ignored. Any edit in columns 0 to 7 is checked against the
        ' next, previous and position cells of the grid.
        If e.ColumnIndex = 8 Then
        ElseIf e.ColumnIndex = 9 Then
        Else
            ' In every other row, a Col_Next, Col_Prev or Col_Position cell equal to the new value
            ' is emptied. For example, typing "3" in row 0 when row 2's Col_Prev is "3" empties
            ' that cell. The <> "" tests mean empty values never cause a clear.
            For i As Integer = 0 To GV_ScreensSettings.Rows.Count - 1
                If e.RowIndex <> i Then
                    If GV_ScreensSettings.Item(e.ColumnIndex, e.RowIndex).Value = GV_ScreensSettings.Item("Col_Next", i).Value And GV_ScreensSettings.Item(e.ColumnIndex, e.RowIndex).Value <> "" And GV_ScreensSettings.Item("Col_Next", i).Value <> "" Then
                        GV_ScreensSettings.Item("Col_Next", i).Value = ""
                    End If
                    If GV_ScreensSettings.Item(e.ColumnIndex, e.RowIndex).Value = GV_ScreensSettings.Item("Col_Prev", i).Value And GV_ScreensSettings.Item(e.ColumnIndex, e.RowIndex).Value <> "" And GV_ScreensSettings.Item("Col_Prev", i).Value <> "" Then
                        GV_ScreensSettings.Item("Col_Prev", i).Value = ""
                    End If
                    If GV_ScreensSettings.Item(e.ColumnIndex, e.RowIndex).Value = GV_ScreensSettings.Item("Col_Position", i).Value And GV_ScreensSettings.Item(e.ColumnIndex, e.RowIndex).Value <> "" And GV_ScreensSettings.Item("Col_Position", i).Value <> "" Then
                        GV_ScreensSettings.Item("Col_Position", i).Value = ""
                    End If
                Else
                    ' Within the edited row, columns 5, 6 and 7 must also differ. Whichever of the
                    ' other two matches the new value is emptied, and the edited cell keeps its
                    ' value. For example, with 5 = "2", 6 = "3" and 7 = "4", changing 6 to "2"
                    ' empties column 5.
                    If e.ColumnIndex = 5 Then
                        If GV_ScreensSettings.Item(5, e.RowIndex).Value = GV_ScreensSettings.Item(6, e.RowIndex).Value And GV_ScreensSettings.Item(5, e.RowIndex).Value <> "" And GV_ScreensSettings.Item(6, e.RowIndex).Value <> "" Then
                            GV_ScreensSettings.Item(6, e.RowIndex).Value = ""
                        End If
                        If GV_ScreensSettings.Item(5, e.RowIndex).Value = GV_ScreensSettings.Item(7, e.RowIndex).Value And GV_ScreensSettings.Item(5, e.RowIndex).Value <> "" And GV_ScreensSettings.Item(7, e.RowIndex).Value <> "" Then
                            GV_ScreensSettings.Item(7, e.RowIndex).Value = ""
                        End If
                    ElseIf e.ColumnIndex = 6 Then
                        If GV_ScreensSettings.Item(5, e.RowIndex).Value = GV_ScreensSettings.Item(6, e.RowIndex).Value And GV_ScreensSettings.Item(5, e.RowIndex).Value <> "" And GV_ScreensSettings.Item(6, e.RowIndex).Value <> "" Then
                            GV_ScreensSettings.Item(5, e.RowIndex).Value = ""
                        End If
                        If GV_ScreensSettings.Item(6, e.RowIndex).Value = GV_ScreensSettings.Item(7, e.RowIndex).Value And GV_ScreensSettings.Item(6, e.RowIndex).Value <> "" And GV_ScreensSettings.Item(7, e.RowIndex).Value <> "" Then
                            GV_ScreensSettings.Item(7, e.RowIndex).Value = ""
                        End If
                    ElseIf e.ColumnIndex = 7 Then
                        If GV_ScreensSettings.Item(7, e.RowIndex).Value = GV_ScreensSettings.Item(6, e.RowIndex).Value And GV_ScreensSettings.Item(7, e.RowIndex).Value <> "" And GV_ScreensSettings.Item(6, e.RowIndex).Value <> "" Then
                            GV_ScreensSettings.Item(6, e.RowIndex).Value = ""
                        End If
                        If GV_ScreensSettings.Item(5, e.RowIndex).Value = GV_ScreensSettings.Item(7, e.RowIndex).Value And GV_ScreensSettings.Item(5, e.RowIndex).Value <> "" And GV_ScreensSettings.Item(7, e.RowIndex).Value <> "" Then
                            GV_ScreensSettings.Item(5, e.RowIndex).Value = ""
                        End If
                    End If

                End If

            Next
        End If
    End Sub

    Private Sub dgvScreensSettings_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GV_ScreensSettings.KeyPress
    End Sub

    ''' <summary>
    ''' Closing here raises FormClosed, which passes the form and its MDI parent to VisibleBtn.
    ''' </summary>
    Private Sub btn_back_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

End Class
