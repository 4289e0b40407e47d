' Shows hold-table details in a grid so the user can attach an image file to chosen rows and write
' every row back. Load localizes the form and grid, then binds the table returned by
' Hold_Table.GetHoldTableInfo. Button1 copies one picked file path into each checked row's
' Col_ImagePath. Save sends each grid row to Hold_Table.UpdateHoldTable after a Yes confirmation.
Imports POSBuissnes
Public Class frm_HoldTableInfo
    Private Sub frm_HoldTableInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        Call SharedFunction.ChangeLanguageGrid(GvHoldTableInfo)
        Dim Dt As DataTable
        Dt = Hold_Table.GetHoldTableInfo()
        GvHoldTableInfo.DataSource = Dt
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim x As Integer
        ' Exit For leaves x at the first checked row. If no row is checked, the loop runs out and
        ' x ends at Rows.Count, for example 3 with three rows.
        For x = 0 To GvHoldTableInfo.Rows.Count - 1
            If GvHoldTableInfo.Rows(x).Cells("Col_Select").Value = True Then
                Exit For
            End If

        Next x
        If x = GvHoldTableInfo.Rows.Count Then
            MsgBox("select image")
        Else
            OpenFileDialog1.FileName = My.Settings.dbName
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                ' One file path goes into every checked row, not just the first one found.
                For x = 0 To GvHoldTableInfo.Rows.Count - 1
                    If GvHoldTableInfo.Rows(x).Cells("Col_Select").Value = True Then
                        GvHoldTableInfo.Rows(x).Cells("Col_ImagePath").Value = OpenFileDialog1.FileName
                    End If
                Next
            End If
        End If

    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim Result As MsgBoxResult

        Dim UPdated As Boolean
        Result = MessageBox.Show(ChangeMessages("AreYouSureYouWantToUpdateInformation"), ChangeMessages("Edit"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Result = MsgBoxResult.Yes Then

            For i = 0 To GvHoldTableInfo.Rows.Count - 1
                ' A null chair number is sent as -1 and a null image path as an empty string.
                UPdated = Hold_Table.UpdateHoldTable(IIf(IsDBNull(GvHoldTableInfo.Rows(i).Cells("Col_ChairNo").Value), (-1), GvHoldTableInfo.Rows(i).Cells("Col_ChairNo").Value), IIf(IsDBNull(GvHoldTableInfo.Rows(i).Cells("Col_ImagePath").Value), "", GvHoldTableInfo.Rows(i).Cells("Col_ImagePath").Value), GvHoldTableInfo.Rows(i).Cells("Col_TableNo").Value.ToString)
                If UPdated = False Then
                    MsgBox("Not update")
                    ' Stops at the first failed row, so later rows are never sent.
                    Exit For
                End If
            Next

            ' With no rows the loop never runs and UPdated stays False, so the Count check still
            ' lets the success message appear.
            If UPdated OrElse GvHoldTableInfo.Rows.Count = 0 Then
                Dim frmMessage As New frm_Msg(ChangeMessages("UpdateSuccessfully"), False, 0)
                frmMessage.ShowDialog()
            End If

        End If
    End Sub
End Class
