''' <summary>
''' Serials for every product share the dsSerial table, and each row carries its product barcode in
''' Barcod. This form shows and edits only the rows whose Barcod equals txtBarcod, which Load fills
''' from P_Barcod.
''' </summary>
Public Class InvoceSerial
    ''' <summary>
    ''' maxInvoice becomes the invoice number on rows added by typing, while Button1 writes an empty
    ''' invoice number.
    ''' </summary>
    Public maxInvoice As String
    Public P_Barcod As String
    Private Sub txtSerialNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSerialNo.KeyDown
        Dim fix As Boolean
        If e.KeyCode = Keys.Enter Then
            If txtSerialNo.Text = "" Then

            Else
                If dsSerial.Tables(0).Rows.Count > 0 Then
                    Dim i As Integer
                    For i = 0 To dsSerial.Tables(0).Rows.Count - 1
                        ' The duplicate check covers every product's rows, so a serial already
                        ' entered under any barcode is rejected and the text stays in the box.
                        If dsSerial.Tables(0).Rows(i).Item("SerialNo") = txtSerialNo.Text.Trim Then
                            MsgBox("تم الادخال من قبل")
                            Return
                        End If
                    Next
                End If
                dsSerial.Tables(0).Rows.Add(txtSerialNo.Text.Trim, maxInvoice, 1, txtBarcod.Text)
                ' The grid is rebuilt from the table instead of being appended to, so it mirrors
                ' this product's rows; a Fix value of 1 shows as checked, any other value as
                ' unchecked.
                gvSerial.Rows.Clear()
                Dim j As Integer
                For j = 0 To dsSerial.Tables(0).Rows.Count - 1
                    If dsSerial.Tables(0).Rows(j).Item("Fix") = 1 Then
                        fix = True
                    Else
                        fix = False
                    End If
                    If dsSerial.Tables(0).Rows(j).Item("Barcod") = txtBarcod.Text Then
                        gvSerial.Rows.Add(dsSerial.Tables(0).Rows(j).Item("SerialNo"), fix, P_Barcod)
                    End If
                Next
                txtSerialNo.Clear()
            End If
        End If
        ' This runs for every key, not just Enter, so focus stays in the serial box.
        txtSerialNo.Focus()
    End Sub

    Private Sub InvoceSerial_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim fix As Boolean
        txtBarcod.Text = P_Barcod
        For i = 0 To dsSerial.Tables(0).Rows.Count - 1
            fix = dsSerial.Tables(0).Rows(i).Item("Fix")
            If dsSerial.Tables(0).Rows(i).Item("Barcod") = txtBarcod.Text Then
                gvSerial.Rows.Add(dsSerial.Tables(0).Rows(i).Item("SerialNo"), fix)
            End If
        Next
        If bSysIsAutoRepair = True Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Only this product's rows are rebuilt from the grid, which holds just this product's serials.
            Dim r As Integer
            ' Walking backwards keeps indexes valid while RemoveAt shifts later rows down; for
            ' example, removing row 3 of 5 doesn't skip the row that moves into slot 3.
            For r = dsSerial.Tables(0).Rows.Count - 1 To 0 Step -1
                If dsSerial.Tables(0).Rows(r).Item("Barcod") = txtBarcod.Text Then
                    dsSerial.Tables(0).Rows.RemoveAt(r)
                End If
            Next
        Catch ex As Exception

        End Try

        ' Each grid row up to the second-to-last becomes a new table row, with a checked gvFix
        ' stored as fix 1 and otherwise 0.
        For i = 0 To gvSerial.Rows.Count - 2
            Dim dr As DataRow
            dr = Me.dsSerial.Tables(0).NewRow
            dr.Item("SerialNo") = gvSerial.Rows(i).Cells.Item("gvSerialNo").Value

            If gvSerial.Rows(i).Cells.Item("gvFix").Value = True Then
                dr.Item("fix") = 1
            Else
                dr.Item("fix") = 0
            End If

            dr.Item("Barcod") = txtBarcod.Text
            dr.Item("InvoiceNo") = String.Empty
            dsSerial.Tables(0).Rows.Add(dr)

        Next

        Me.Close()
    End Sub

End Class
