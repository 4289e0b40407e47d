Partial Public Class frm_OrderSecreen4X
    Inherits System.Windows.Forms.Form

    Private Sub gbxOrderNo3_Enter(sender As Object, e As EventArgs) Handles gbxOrderNo3.Enter

    End Sub

    Private Sub dgvOrderNo1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvOrderNo1.CellContentClick

    End Sub
    Private Sub dgvOrderNo2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvOrderNo2.CellContentClick

    End Sub
    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub LblOrderNo1_Click(sender As Object, e As EventArgs) Handles LblOrderNo1.Click

    End Sub

    Private Sub gbxOrderNo1_Enter(sender As Object, e As EventArgs) Handles gbxOrderNo1.Enter

    End Sub
    ''' <summary>
    ''' Finds the first yellow group box in TableLayoutPanel1 and works out the slot before it. If
    ''' that slot's grid still has rows past its last fully shown row, the grid is paged forward.
    ''' Otherwise it records a screen transaction, clears the order's ReturnToOrderScreen1 flag and
    ''' reloads the orders. Slot 1 is highlighted at the end in every case.
    ''' </summary>
    Public Sub Refresh2()
        IsNext = True

        'find selected box 
        Dim SelectedDataGridView As String
        Dim SelectedGroupBox As String
        Dim SelectedlblOrderNo As String
        Dim SelectedlblName As String
        For Each con As Control In TableLayoutPanel1.Controls
            If TypeOf (con) Is GroupBox Then
                If con.BackColor = Color.Yellow Then
                    ' Tag n selects slot n - 1 and Tag 1 wraps to slot 8. A yellow box tagged 3
                    ' gives gbxOrderNo2, dgvOrderNo2, LblOrderNo2 and LblCustName2.
                    Select Case con.Tag
                        Case 1
                            SelectedGroupBox = "gbxOrderNo8"
                            SelectedDataGridView = "dgvOrderNo8"
                            SelectedlblOrderNo = "LblOrderNo8"
                            SelectedlblName = "LblCustName8"
                        Case Else
                            ' The subtraction binds tighter than &, so the number is computed
                            ' before it is appended, and a Tag of 5 gives dgvOrderNo4.
                            SelectedDataGridView = "dgvOrderNo" & CInt(con.Tag) - 1
                            SelectedGroupBox = "gbxOrderNo" & CInt(con.Tag) - 1
                            SelectedlblOrderNo = "LblOrderNo" & CInt(con.Tag) - 1
                            SelectedlblName = "LblCustName" & CInt(con.Tag) - 1
                    End Select
                    Exit For
                End If
            End If
        Next

        ' DisplayedRowCount(False) counts only fully visible rows, and Rows(i).Index is i, so this
        ' asks whether the first hidden row is not the last row. With 12 rows and 8 shown, 8
        ' differs from 11 and the next page loads. With 9 rows, 8 equals 8 and the order is closed
        ' instead.
        If CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedDataGridView), DataGridView).DisplayedRowCount(False) < CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedDataGridView), DataGridView).RowCount AndAlso CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedDataGridView), DataGridView).Rows(CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedDataGridView), DataGridView).DisplayedRowCount(False)).Index <> CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedDataGridView), DataGridView).Rows(CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedDataGridView), DataGridView).RowCount - 1).Index Then
            MaxViewRow = CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedDataGridView), DataGridView).DisplayedRowCount(False)
            ' Cells(2) is the IndexRow column of the last fully shown row. The query then asks
            ' only for items with a higher IndexRow, so if that row holds 15, the next page starts
            ' above 15.
            Dim LastNoRow As Integer = CType(CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedDataGridView), DataGridView).Rows(CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedDataGridView), DataGridView).DisplayedRowCount(False) - 1).Cells(2).Value, Integer)
            If CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedDataGridView), DataGridView).Tag = 0 Then
                ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 1) AND Inv_No = " & CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedlblOrderNo), Label).Tag & " AND IndexRow > " & LastNoRow & " ORDER BY SubCategories.Sub_Cat_ID " & "", False)
            Else
                Dim OrderName As String
                OrderName = CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedlblName), Label).Text
                ' The first five characters are dropped, and if the rest is not a number the last
                ' five go too, so Table12 Done becomes 12 Done and then 12. A text under five
                ' characters throws.
                OrderName = OrderName.Substring(5, OrderName.Length - 5)
                If Not IsNumeric(OrderName.Trim) Then
                    OrderName = OrderName.Substring(0, OrderName.Length - 5)
                End If

                ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 1) AND TempSlaveTable.Table_No = " & OrderName & " AND TempSlaveTable.Order_No = " & CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedlblOrderNo), Label).Tag & " AND IndexRow > " & LastNoRow & " ORDER BY SubCategories.Sub_Cat_ID " & "", False)

            End If
            ' The grid is rebound only when new items came back, and it then holds just the items
            ' after LastNoRow. With none, it keeps what it shows.
            If ds2.Tables(0).Rows.Count > 0 Then
                CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedDataGridView), DataGridView).DataSource = ds2.Tables(0)
            End If
        Else
            If ds.Tables(0).Rows.Count > 0 Then 'Check if Invoice is complete to Delete it
                If CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedDataGridView), DataGridView).Tag = 0 Then 'If Master Table =0 Then this order is comming from OrderScreen
                    ' The True argument goes with the @NowDate placeholder. The UPDATE beside it
                    ' has no placeholder and passes False.
                    ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (1,1,@NowDate," & CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedlblOrderNo), Label).Tag & ",0,0)", True)
                    ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen1 = 0 WHERE (Invoice_No = " & CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedlblOrderNo), Label).Tag & ")", False)
                Else
                    Dim TableNum As String
                    TableNum = CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedlblName), Label).Text
                    TableNum = TableNum.Substring(5, TableNum.Length - 5)
                    If Not IsNumeric(TableNum.Trim) Then
                        TableNum = TableNum.Substring(0, TableNum.Length - 5)
                    End If
                    ' The check runs a second time, so up to two five-character tails are cut.
                    ' Table7 ReadyDone becomes 7 ReadyDone, then 7 Read, then 7.
                    If Not IsNumeric(TableNum.Trim) Then
                        TableNum = TableNum.Substring(0, TableNum.Length - 5)
                    End If
                    ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (1,1,@NowDate," & CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedlblOrderNo), Label).Tag & ",1," & TableNum & ")", True)
                    ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen1 = 0 WHERE (order_no = " & CType(TableLayoutPanel1.Controls(SelectedGroupBox).Controls(SelectedlblOrderNo), Label).Tag & " AND Table_No = " & TableNum & ")", False)
                End If
                ' Integer.Parse(8) turns 8 into the text 8 and back, so the page size is 8 before
                ' the reload.
                mintPageSize = Integer.Parse(8)
                btnExecute_Click()
            End If
        End If

        ' Whichever branch ran, slot 1 ends highlighted and the other seven white, so the next
        ' call starts from gbxOrderNo1 and maps it through its own Tag.
        gbxOrderNo1.BackColor = Color.Yellow
        gbxOrderNo2.BackColor = Color.White
        gbxOrderNo3.BackColor = Color.White
        gbxOrderNo4.BackColor = Color.White
        gbxOrderNo5.BackColor = Color.White
        gbxOrderNo6.BackColor = Color.White
        gbxOrderNo7.BackColor = Color.White
        gbxOrderNo8.BackColor = Color.White

    End Sub
End Class
