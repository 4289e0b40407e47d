Partial Public Class frm_OrderSecreen6X
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the three configurable keys for the order screen. The setting held in KeyStr pages
    ''' forward or completes an order, Key1Str pages back or restores the last completed order, and
    ''' Key2Str moves the yellow highlight. Each action picks its grid from whichever group box is
    ''' currently yellow.
    ''' </summary>
    Public Sub frmOrderSecreen6_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' If a setting string does not parse as a Keys name, TryParse leaves that key at Keys.None
        ' (0), so its branch matches only a KeyCode of None.
        Dim Key1 As Keys
        Dim Key2 As Keys
        Dim Key3 As Keys
        [Enum].TryParse(KeyStr, Key1)
        [Enum].TryParse(Key1Str, Key2)
        [Enum].TryParse(Key2Str, Key3)


        ' Page-forward/complete branch. IsNext records the direction for the rest of the form.
        If e.KeyCode = Key1 Then
            Dim CurrentGbxName As String
            Dim CurrentDgvOrderNo As String
            Dim CurrentLblOrderNo As String
            Dim CurrentLblCustName As String
            IsNext = True
            ' The first yellow GroupBox decides the target controls. A Tag of t names the box
            ' numbered t-1, and Tag 1 wraps round to box 8. For example, a yellow box with Tag 3
            ' targets gbxOrderNo2, dgvOrderNo2, LblOrderNo2 and LblCustName2. The four names are
            ' assigned only here, so the lookups below rely on one group box being yellow.
            For Each Ctrl As Control In TableLayoutPanel1.Controls
                If TypeOf (Ctrl) Is GroupBox Then
                    If Ctrl.BackColor = Color.Yellow Then
                        If Ctrl.Tag = 1 Then
                            CurrentGbxName = "gbxOrderNo8"
                            CurrentDgvOrderNo = "dgvOrderNo8"
                            CurrentLblOrderNo = "LblOrderNo8"
                            CurrentLblCustName = "LblCustName8"
                        Else
                            CurrentDgvOrderNo = "dgvOrderNo" & (CType(Ctrl.Tag, Integer) - 1)
                            CurrentGbxName = "gbxOrderNo" & (CType(Ctrl.Tag, Integer) - 1)
                            CurrentLblOrderNo = "LblOrderNo" & (CType(Ctrl.Tag, Integer) - 1)
                            CurrentLblCustName = "LblCustName" & (CType(Ctrl.Tag, Integer) - 1)
                        End If
                        Exit For
                    End If
                End If
            Next
            ' True when some rows lie below the fully displayed area, meaning there is another
            ' page to show. DisplayedRowCount(False) counts only fully visible rows, so a
            ' half-shown last row counts as unseen.
            If CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).DisplayedRowCount(False) < CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).RowCount AndAlso Not CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).Rows(CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).DisplayedRowCount(False) - 1).Index = CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).Rows(CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).RowCount - 1).Index Then
                ' MaxViewRow keeps the page height so the page-back branch can work out how many
                ' leading rows to drop.
                MaxViewRow = CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).DisplayedRowCount(False)
                Dim UnseenRows As New System.Collections.Generic.List(Of String)
                ' Collects the IndexRow value (cell 2) of every row from the first unseen one to
                ' the end. With 12 rows and 8 displayed, rows 8 to 11 are taken.
                For RowNo As Integer = CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).DisplayedRowCount(False) To CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).RowCount - 1
                    ' CLng forces each value to whole-number text before it is joined into the SQL
                    ' IN list.
                    UnseenRows.Add(CLng(CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).Rows(RowNo).Cells(2).Value).ToString())
                Next
                Dim UnseenIndexRows As String = String.Join(",", UnseenRows)
                ' A grid Tag of 0 selects invoice mode, which reads SlaveInv by the invoice number
                ' in the order label's Tag. Any other Tag selects table mode, which reads
                ' TempSlaveTable by table and order number. Both modes keep only items whose
                ' subcategory's Secondary_Printer is screen 6.
                If CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).Tag = 0 Then
                    ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 6) AND Inv_No = " & CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblOrderNo), Label).Tag & " AND IndexRow IN (" & UnseenIndexRows & ") ORDER BY SubCategories.Sub_Cat_ID ", False)
                Else
                    Dim LabelStr As String = CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblCustName), Label).Text
                    ' Drops the first five characters of the customer label, so the text needs at
                    ' least five characters. If the rest is not numeric, up to two trailing
                    ' five-character chunks are cut off. For example, "ABCDE7FGHIJ" becomes
                    ' "7FGHIJ" and then "7". The result is pasted into the SQL as Table_No.
                    Dim LabelText As String = LabelStr.Substring(5, LabelStr.Length - 5)
                    If Not IsNumeric(LabelText.Trim) Then
                        LabelText = LabelText.Substring(0, LabelText.Length - 5)
                    End If
                    If Not IsNumeric(LabelText.Trim) Then
                        LabelText = LabelText.Substring(0, LabelText.Length - 5)
                    End If
                    ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 6) AND TempSlaveTable.Table_No = " & LabelText & " AND TempSlaveTable.Order_No = " & CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblOrderNo), Label).Tag & " AND IndexRow IN (" & UnseenIndexRows & ") ORDER BY SubCategories.Sub_Cat_ID ", False)
                End If


                ' The grid is rebound only when the query returned rows, so an empty result leaves
                ' the current page showing.
                If ds2.Tables(0).Rows.Count > 0 Then
                    CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).DataSource = ds2.Tables(0)
                End If
            Else
                ' Every row is already visible, so the order is marked as finished on this screen.
                ' This happens only when ds's first table holds rows.
                If ds.Tables(0).Rows.Count > 0 Then
                    If CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).Tag = 0 Then
                        ' The transaction row is written before ReturnToOrderScreen6 is cleared.
                        ' The page-back branch reads the newest such row to undo the completion.
                        ' In invoice mode it stores IsTable 0 and TableNo 0. Only the statements
                        ' containing @NowDate pass True as the second argument.
                        ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (6,1,@NowDate," & CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblOrderNo), Label).Tag & ",0,0)", True)
                        ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen6 = 0 WHERE (Invoice_No = " & CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblOrderNo), Label).Tag & ")", False)
                    Else
                        Dim LabelStr As String = CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblCustName), Label).Text
                        Dim LabelText As String = LabelStr.Substring(5, LabelStr.Length - 5)
                        If Not IsNumeric(LabelText.Trim) Then
                            LabelText = LabelText.Substring(0, LabelText.Length - 5)
                        End If
                        If Not IsNumeric(LabelText.Trim) Then
                            LabelText = LabelText.Substring(0, LabelText.Length - 5)
                        End If
                        ' In table mode, IsTable 1 and the parsed table number are stored so the
                        ' undo can find the matching TempSlaveTable row again.
                        ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (6,1,@NowDate," & CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblOrderNo), Label).Tag & ",1," & LabelText & ")", True)
                        ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen6 = 0 WHERE (order_no = " & CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblOrderNo), Label).Tag & " AND Table_No = " & LabelText & ")", False)
                    End If


                    ' The page size is reset to 8 right before btnExecute_Click redraws the
                    ' screen.
                    mintPageSize = Integer.Parse(8)
                    btnExecute_Click()
                End If
            End If

            ' Whatever happened above, the highlight returns to box 1.
            gbxOrderNo1.BackColor = Color.Yellow
            gbxOrderNo2.BackColor = Color.White
            gbxOrderNo3.BackColor = Color.White
            gbxOrderNo4.BackColor = Color.White
            gbxOrderNo5.BackColor = Color.White
            gbxOrderNo6.BackColor = Color.White
            gbxOrderNo7.BackColor = Color.White
            gbxOrderNo8.BackColor = Color.White
        ElseIf e.KeyCode = Key2 Then
            ' Page-back/restore branch. It uses the same yellow-box-to-target mapping as the
            ' forward branch.
            IsNext = False
            Dim CurrentGbxName As String
            Dim CurrentDgvOrderNo As String
            Dim CurrentLblOrderNo As String
            Dim CurrentLblCustName As String
            For Each Ctrl As Control In TableLayoutPanel1.Controls
                If TypeOf (Ctrl) Is GroupBox Then
                    If Ctrl.BackColor = Color.Yellow Then
                        If Ctrl.Tag = 1 Then
                            CurrentGbxName = "gbxOrderNo8"
                            CurrentDgvOrderNo = "dgvOrderNo8"
                            CurrentLblOrderNo = "LblOrderNo8"
                            CurrentLblCustName = "LblCustName8"
                        Else
                            CurrentDgvOrderNo = "dgvOrderNo" & (CType(Ctrl.Tag, Integer) - 1)
                            CurrentGbxName = "gbxOrderNo" & (CType(Ctrl.Tag, Integer) - 1)
                            CurrentLblOrderNo = "LblOrderNo" & (CType(Ctrl.Tag, Integer) - 1)
                            CurrentLblCustName = "LblCustName" & (CType(Ctrl.Tag, Integer) - 1)
                        End If
                        Exit For
                    End If
                End If
            Next
            ' With no rows in ds, the code skips the paging logic and goes straight to restoring
            ' the last completion.
            If ds.Tables(0).Rows.Count > 0 Then
                If CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).Tag = 0 Then
                    ' MaxAllRow is the full item count for this order on screen 6. It is compared
                    ' with the grid's row count to tell whether the grid shows only a later page.
                    MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 6) AND Inv_No = " & CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblOrderNo), Label).Tag)
                Else
                    Dim LabelStr As String = CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblCustName), Label).Text
                    Dim LabelText As String = LabelStr.Substring(5, LabelStr.Length - 5)
                    If Not IsNumeric(LabelText.Trim) Then
                        LabelText = LabelText.Substring(0, LabelText.Length - 5)
                    End If
                    If Not IsNumeric(LabelText.Trim) Then
                        LabelText = LabelText.Substring(0, LabelText.Length - 5)
                    End If
                    MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 6) AND order_no = " & CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblOrderNo), Label).Tag & " AND Table_No = " & LabelText)
                End If


                ' VB evaluates this as Not (RowCount = MaxAllRow) And RowCount <> 0. A grid
                ' holding some but not all rows is on a later page, so it is paged back. A full or
                ' empty grid falls to the restore logic instead.
                If Not CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).RowCount = MaxAllRow And CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).RowCount <> 0 Then
                    If CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).Tag = 0 Then
                        ' Reloads every item of the order, unfiltered by IndexRow, so leading rows
                        ' can then be trimmed to reach the previous page.
                        ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 6) AND Inv_No = " & CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblOrderNo), Label).Tag & " ORDER BY SubCategories.Sub_Cat_ID ", False)
                    Else
                        Dim LabelStr As String = CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblCustName), Label).Text
                        Dim LabelText As String = LabelStr.Substring(5, LabelStr.Length - 5)
                        If Not IsNumeric(LabelText.Trim) Then
                            LabelText = LabelText.Substring(0, LabelText.Length - 5)
                        End If
                        If Not IsNumeric(LabelText.Trim) Then
                            LabelText = LabelText.Substring(0, LabelText.Length - 5)
                        End If
                        ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 6) AND TempSlaveTable.Table_No = " & LabelText & " AND TempSlaveTable.Order_No = " & CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentLblOrderNo), Label).Tag & "  ORDER BY SubCategories.Sub_Cat_ID ", False)
                    End If

                    If ds2.Tables(0).Rows.Count > 0 Then
                        ' The number of leading rows to drop is total - MaxViewRow - current
                        ' RowCount. With 20 items, a page height of 8 and 4 rows showing, rows 0
                        ' to 7 are deleted, leaving rows 8 to 19. With 12 items, 8 and 4 the count
                        ' is 0, so the full list shows from the start.
                        If ds2.Tables(0).Rows.Count - MaxViewRow - CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).RowCount > 0 Then
                            For i As Integer = 0 To ds2.Tables(0).Rows.Count - MaxViewRow - CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).RowCount - 1
                                ' Delete only marks each row. The grid binds through the table's
                                ' default view, which hides deleted rows, and marking leaves the
                                ' indexes of later rows unchanged during the loop.
                                ds2.Tables(0).Rows(i).Delete()
                            Next
                        End If
                        CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).DataSource = ds2.Tables(0)
                    Else
                        ' An empty reload falls back to a full refresh. MaxAllRow is then taken
                        ' from what the grid actually holds.
                        mintPageSize = Integer.Parse(8)
                        btnExecute_Click()
                        MaxAllRow = CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).RowCount
                    End If
                Else

                    mintPageSize = Integer.Parse(8)
                    ' Restore path: the newest screen-6 transaction identifies the order that was
                    ' completed last.
                    ExecuteSelectQuery("SELECT Top(1) * FROM ScreensTransactions WHERE ScreenNo = 6 ORDER BY TransactionDate DESC")
                    If ds3.Tables(0).Rows.Count > 0 Then
                        ' IsTable decides which flag is set back to 1. For invoice mode it is
                        ' MasterInvoice.ReturnToOrderScreen6; for table mode it is the
                        ' TempSlaveTable row matching both order and table.
                        If Not CBool(ds3.Tables(0).Rows(0).Item("IsTable").ToString) Then
                            ' The DELETE removes every screen-6 transaction for that invoice, not
                            ' only the newest one.
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 6 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString, False)
                            ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen6 = 1 WHERE (Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & ")", False)
                        Else
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 6 AND IsTable = 1 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & " AND TableNo = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString, False)
                            ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen6 = 1 WHERE (order_no = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & " AND Table_No = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & ")", False)
                        End If
                    End If
                    ' btnExecute_Click runs whether or not a transaction was found, so the grid
                    ' always redraws.
                    btnExecute_Click()
                    MaxAllRow = CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).RowCount

                End If
            Else
                mintPageSize = Integer.Parse(8)
                ' The same restore runs when ds has no rows, and it refreshes only if a
                ' transaction was found.
                ExecuteSelectQuery("SELECT Top(1) * FROM ScreensTransactions WHERE ScreenNo = 6 ORDER BY TransactionDate DESC")
                If ds3.Tables(0).Rows.Count > 0 Then
                    If Not CBool(ds3.Tables(0).Rows(0).Item("IsTable").ToString) Then
                        ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 6 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString, False)
                        ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen6 = 1 WHERE (Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & ")", False)
                    Else
                        ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 6 AND IsTable = 1 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & " AND TableNo = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString, False)
                        ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen6 = 1 WHERE (order_no = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & " AND Table_No = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & ")", False)
                    End If
                    btnExecute_Click()
                    MaxAllRow = CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).RowCount
                Else
                    ' When the first read finds no transaction, the same query runs once more. The
                    ' undo is applied only if this second read returns a row, and the grid is
                    ' refreshed either way.
                    ExecuteSelectQuery("SELECT Top(1) * FROM ScreensTransactions WHERE ScreenNo = 6 ORDER BY TransactionDate DESC")
                    If ds3.Tables(0).Rows.Count > 0 Then
                        If Not CBool(ds3.Tables(0).Rows(0).Item("IsTable").ToString) Then
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 6 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString, False)
                            ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen6 = 1 WHERE (Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & ")", False)
                        Else
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 6 AND IsTable = 1 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & " AND TableNo = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString, False)
                            ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen6 = 1 WHERE (order_no = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & " AND Table_No = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & ")", False)
                        End If
                    End If
                    btnExecute_Click()
                    MaxAllRow = CType(TableLayoutPanel1.Controls(CurrentGbxName).Controls(CurrentDgvOrderNo), DataGridView).RowCount
                End If
            End If
            ' As in the forward branch, the highlight ends on box 1.
            gbxOrderNo1.BackColor = Color.Yellow
            gbxOrderNo2.BackColor = Color.White
            gbxOrderNo3.BackColor = Color.White
            gbxOrderNo4.BackColor = Color.White
            gbxOrderNo5.BackColor = Color.White
            gbxOrderNo6.BackColor = Color.White
            gbxOrderNo7.BackColor = Color.White
            gbxOrderNo8.BackColor = Color.White
        ElseIf e.KeyCode = Key3 Then
            ' Moves the highlight without touching any data.
            For Each Ctrl As Control In TableLayoutPanel1.Controls
                If TypeOf (Ctrl) Is GroupBox Then
                    If Ctrl.BackColor = Color.Yellow Then
                        ' All eight boxes are cleared first, so at most one stays yellow.
                        gbxOrderNo1.BackColor = Color.White
                        gbxOrderNo2.BackColor = Color.White
                        gbxOrderNo3.BackColor = Color.White
                        gbxOrderNo4.BackColor = Color.White
                        gbxOrderNo5.BackColor = Color.White
                        gbxOrderNo6.BackColor = Color.White
                        gbxOrderNo7.BackColor = Color.White
                        gbxOrderNo8.BackColor = Color.White
                        ' The next box is named by the highlighted box's own Tag. The string is
                        ' built with + on an Object, so it relies on VB's late-bound concatenation
                        ' of the Tag value.
                        Dim CurrentGbxName As String = "gbxOrderNo" + Ctrl.Tag
                        ' A hidden target cannot take the highlight, so box 1 gets it instead.
                        If TableLayoutPanel1.Controls(CurrentGbxName).Visible Then
                            TableLayoutPanel1.Controls(CurrentGbxName).BackColor = Color.Yellow
                            ' Exit For stops the loop from reaching the newly yellow box later in
                            ' the collection and moving the highlight a second time.
                            Exit For
                        Else
                            gbxOrderNo1.BackColor = Color.Yellow
                            Exit For
                        End If
                    End If
                End If

            Next
        End If

    End Sub

End Class
