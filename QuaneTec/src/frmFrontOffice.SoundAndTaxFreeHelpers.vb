' Helpers of the sales screen that its purchase twins (frmPurchase, Frm_PurchaseGalvazo) hold.
Partial Public Class frmFrontOffice

    ''' <summary>
    ''' Plays a file from the Sound subfolder only when DisplayMessagesMethod is 1 or 2; any
    ''' playback error is swallowed.
    ''' </summary>
    Private Sub PlayAudioMethod(fileName As String)
        If DisplayMessagesMethod = 1 Or DisplayMessagesMethod = 2 Then
            Try
                My.Computer.Audio.Play(mypath.FullName & "\Sound\" & fileName)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Sub FindTotalPriceItemOfNonComboForTheDiscount()
        If dtsAllTable.Tables(0).Rows.Count > 0 Then
            ' Sums SalePrice × Quantity over lines whose names don't start with "*C", "D*" or
            ' "DA_". For example, lines at 10×2 and "*C" at 5×1 give 20. With no lines, the
            ' previous total stays unchanged.
            dTotalPriceItemOfNonCombo = 0
            For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                If Not dtsAllTable.Tables(0).Rows.Item(i)("ItemName").ToString.StartsWith("*C") AndAlso Not dtsAllTable.Tables(0).Rows.Item(i)("ItemName").ToString.StartsWith("D*") Then
                    If Not dtsAllTable.Tables(0).Rows.Item(i)("ItemName").ToString.StartsWith("DA_") Then
                        dTotalPriceItemOfNonCombo += dtsAllTable.Tables(0).Rows.Item(i)("SalePrice") * dtsAllTable.Tables(0).Rows.Item(i)("Quantity")
                    End If
                End If
            Next i
        End If
        tbBarCode.Focus()
    End Sub

    Private Sub TaxFree()
        POSBuissnes.Rest.ResetTaxFree(dtsAllTable.Tables(0))
        ' Runs after the tax is reset on the lines, so the totals are worked out without it.
        MoneyRequired()
    End Sub
End Class
