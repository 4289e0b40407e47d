' Refocuses the barcode box on customer-list changes, and on Hold with an empty Cphone, updates
' each slave hold row's status, then holds through the split or the normal path.
Imports POSBuissnes

Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

    Private Sub lstCustomer_SelectedIndexChanged(sender As Object, e As EventArgs)
        tbBarCode.Focus()
    End Sub

    Private Sub lstCustomer_DisplayMemberChanged(sender As Object, e As EventArgs)
        tbBarCode.Focus()
    End Sub

    Private Sub btn_Hold_Click(sender As Object, e As EventArgs) Handles btn_Hold.Click

        If Cphone = "" Then
            Dim st As DataTable = Hold_Table.GetSlaveTable
            ' With 100 or more rows, the status updates are skipped and holding still proceeds.
            If st.Rows.Count < 100 Then
                For i = 0 To st.Rows.Count - 1
                    ' The first False return aborts the whole hold, so no later row or hold step
                    ' runs.
                    If Not Hold_Table.Update_StatusByHoldNo(st.Rows(i)("Table_No")) Then
                        ShowMessage("DataBaseisNOTconnectedMakesureofNetwork")
                        Exit Sub
                    End If
                Next
            End If

            If IsSplitAndMarge Then
                DealingWithHoldTableFromSplit()
            Else
                HoledTable(sender, e)
                DeletePreMasterInvoice()
                PrintCrystalReport.IsInHoldT = True
            End If
        End If
    End Sub

End Class
