' Handles key presses on order screen 5, which has eight group boxes, each with an order grid and
' labels, and marks the current box by a yellow background. Three keys are read from KeyStr,
' Key1Str and Key2Str. The first pages forward through an order or marks it done. The second pages
' back or recalls the order of the newest screen-5 transaction. The third moves the yellow
' highlight. A grid Tag of 0 means an invoice, with items in SlaveInv and its flag on
' MasterInvoice; any other Tag means a table order, with items in TempSlaveTable and a table
' number cut from the customer label. The fields ds, ds2, ds3, MaxViewRow, MaxAllRow, mintPageSize
' and IsNext carry state between the steps, and both "done" and "recall" end by calling
' btnExecute_Click with a page size of 8.
Imports System.Data.SqlClient
Imports ValroNex
Imports MassIntegrationEngin
Partial Public Class frm_OrderSecreen5X
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a table-number string into invariant decimal text, so the SQL built by the caller gets
    ''' a plain number whatever the current culture. Surrounding spaces, a sign, a decimal point and
    ''' group separators are accepted, and the scale is kept: " 12 " gives "12", "7.50" gives "7.50"
    ''' and "1,200" gives "1200". Non-numeric text throws FormatException, and Nothing throws at
    ''' Trim, so the caller stops before any statement is sent.
    ''' </summary>
    Private Shared Function TableNoLiteral(tableNo As String) As String
        Return Decimal.Parse(tableNo.Trim(), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The three keys are parsed again on every press, so a change to KeyStr, Key1Str or Key2Str
    ''' takes effect on the next key. The branches are tested in order, so if two settings name the
    ''' same key only the earlier branch runs.
    ''' </summary>
    Public Sub frmOrderSecreen5_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Dim actionTypeCode As Global.System.Windows.Forms.Keys
        ' A setting that does not parse leaves Keys.None, so its branch then matches only a
        ' KeyCode of None. Names such as "F5" and numeric key values both parse.
        [Enum].TryParse(KeyStr, actionTypeCode)

        Dim actionTypeCode1 As Global.System.Windows.Forms.Keys
        [Enum].TryParse(Key1Str, actionTypeCode1)

        Dim actionTypeCode2 As Global.System.Windows.Forms.Keys
        [Enum].TryParse(Key2Str, actionTypeCode2)

        If e.KeyCode = actionTypeCode Then
            IsNext = True
            Dim strDgvOrderNo As String
            Dim strGbxOrderNo As String
            Dim StrLblOrderNo As String
            Dim strLblCustName As String
            ' Takes the first yellow group box and builds the box, grid and label names from its
            ' Tag. Tag 1 gives suffix 8, and any other Tag n gives n - 1, so Tag 4 selects
            ' gbxOrderNo3, dgvOrderNo3, LblOrderNo3 and LblCustName3. If no box is yellow the
            ' names stay Nothing, the lookup by name returns Nothing, and the grid access below
            ' throws.
            For Each Controls As Control In TableLayoutPanel1.Controls
                If TypeOf Controls Is GroupBox Then
                    If Controls.BackColor = Color.Yellow Then
                        Select Case Controls.Tag
                            Case 1
                                strGbxOrderNo = "gbxOrderNo8"
                                strDgvOrderNo = "dgvOrderNo8"
                                StrLblOrderNo = "LblOrderNo8"
                                strLblCustName = "LblCustName8"

                            Case Else
                                strDgvOrderNo = "dgvOrderNo" & (CInt(Controls.Tag) - 1)
                                strGbxOrderNo = "gbxOrderNo" & (CInt(Controls.Tag) - 1)
                                StrLblOrderNo = "LblOrderNo" & (CInt(Controls.Tag) - 1)
                                strLblCustName = "LblCustName" & (CInt(Controls.Tag) - 1)
                        End Select
                        Exit For
                    End If
                End If
            Next

            ' DisplayedRowCount(False) counts only fully visible rows, so a last row that is cut
            ' off counts as unseen and is paged to. When every row fits, control goes to the outer
            ' Else, which marks the order done.
            If CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).DisplayedRowCount(False) < CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).RowCount Then
                ' DisplayedRowCount - 1 is the index of the last displayed row, so paging happens
                ' while that row is not the last one. Example: 5 shown of 8 pages forward, and so
                ' does 5 shown of 6.
                If CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).Rows(CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).DisplayedRowCount(False) - 1).Index <> CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).Rows(CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).RowCount - 1).Index Then
                    ' MaxViewRow holds the size of the page being left. The back key uses it to
                    ' work out how many rows to restore.
                    MaxViewRow = CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).DisplayedRowCount(False)
                    ' Cell 2 is IndexRow, the third column of both item queries. The next page is
                    ' queried for the rows not fully shown, in the grid's subcategory order.
                    Dim UnseenRows As New System.Collections.Generic.List(Of String)
                    ' Collects rows DisplayedRowCount through RowCount - 1. With 5 shown of 8,
                    ' rows 5, 6 and 7 give a list such as "41,42,43". CLng turns every entry into
                    ' plain digits, and an empty or non-numeric cell throws InvalidCastException
                    ' before the query runs.
                    For RowNo As Integer = CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).DisplayedRowCount(False) To CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).RowCount - 1
                        UnseenRows.Add(CLng(CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).Rows(RowNo).Cells(2).Value).ToString())
                    Next
                    Dim UnseenIndexRows As String = String.Join(",", UnseenRows)
                    ' Invoices are read by the invoice number held in the order label's Tag. Table
                    ' orders are read by table and order number. Both queries return description,
                    ' quantity and IndexRow in that column order, and the paging above reads
                    ' IndexRow from cell 2.
                    If CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).Tag = 0 Then
                        ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 5) AND Inv_No = " & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & " AND IndexRow IN (" & UnseenIndexRows & ") ORDER BY SubCategories.Sub_Cat_ID ", False)
                    Else
                        Dim testStr As String = CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strLblCustName), Label).Text
                        ' The first five characters of the customer label are dropped to reach the
                        ' table number. While the rest is not numeric, five more are cut from its
                        ' end, at most twice. Example: a 12-character label leaves 7 characters,
                        ' then 2. A label under five characters throws.
                        Dim LblTableNoStr1 As String = testStr.Substring(5, testStr.Length - 5)
                        If IsNumeric(LblTableNoStr1.Trim) = False Then
                            LblTableNoStr1 = LblTableNoStr1.Substring(0, LblTableNoStr1.Length - 5)
                        End If
                        If IsNumeric(LblTableNoStr1.Trim) = False Then
                            LblTableNoStr1 = LblTableNoStr1.Substring(0, LblTableNoStr1.Length - 5)
                        End If
                        ' The table number goes through TableNoLiteral, so a label whose remainder
                        ' is still not numeric after the two cuts throws here and does not reach
                        ' the SQL.
                        ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 5) AND TempSlaveTable.Table_No = " & TableNoLiteral(LblTableNoStr1) & " AND TempSlaveTable.Order_No = " & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & " AND IndexRow IN (" & UnseenIndexRows & ") ORDER BY SubCategories.Sub_Cat_ID ", False)
                    End If

                    ' The grid is rebound to ds2's first table only when that table has rows. With
                    ' an empty result the grid keeps the page it already shows.
                    If ds2.Tables(0).Rows.Count > 0 Then
                        CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).DataSource = ds2.Tables(0)
                    End If
                Else
                    ' Reached when the last visible row is the grid's last row, which marks the
                    ' order as done. With no rows in ds the key only resets the highlight below.
                    If ds.Tables(0).Rows.Count > 0 Then

                        If CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).Tag = 0 Then
                            ' Logs TransactionType 1 for the invoice with IsTable 0 and TableNo 0,
                            ' then clears ReturnToOrderScreen5 on it. The True argument goes with
                            ' each statement that uses the @NowDate parameter.
                            ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (5,1,@NowDate," & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & ",0,0)", True)
                            ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen5 = 0 WHERE (Invoice_No = " & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & ")", False)
                        Else
                            Dim testStr As String = CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strLblCustName), Label).Text
                            Dim LblTableNoStr1 As String = testStr.Substring(5, testStr.Length - 5)
                            If IsNumeric(LblTableNoStr1.Trim) = False Then
                                LblTableNoStr1 = LblTableNoStr1.Substring(0, LblTableNoStr1.Length - 5)
                            End If
                            ' Each branch trims up to twice, so up to ten trailing characters can
                            ' go.
                            If IsNumeric(LblTableNoStr1.Trim) = False Then
                                LblTableNoStr1 = LblTableNoStr1.Substring(0, LblTableNoStr1.Length - 5)
                            End If
                            ' A table order logs IsTable 1 with the parsed table number, and its
                            ' flag is cleared in TempSlaveTable for that order and table. The back
                            ' key later reads Invoice_No and TableNo back from this transaction
                            ' row to undo the step.
                            ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (5,1,@NowDate," & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & ",1," & TableNoLiteral(LblTableNoStr1) & ")", True)
                            ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen5 = 0 WHERE (order_no = " & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & " AND Table_No = " & TableNoLiteral(LblTableNoStr1) & ")", False)
                        End If

                        ' Integer.Parse(8) converts 8 to text and back, giving 8. The page size is
                        ' set before btnExecute_Click runs, as on every reload path in this
                        ' handler.
                        mintPageSize = Integer.Parse(8)
                        btnExecute_Click()
                    End If
                End If
            Else
                ' Every row already fits in the grid, so the order is marked done at once with the
                ' same two statements as in the branch above.
                If ds.Tables(0).Rows.Count > 0 Then
                    If CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).Tag = 0 Then
                        ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (5,1,@NowDate," & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & ",0,0)", True)
                        ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen5 = 0 WHERE (Invoice_No = " & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & ")", False)
                    Else
                        Dim testStr As String = CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strLblCustName), Label).Text
                        Dim LblTableNoStr1 As String = testStr.Substring(5, testStr.Length - 5)
                        If IsNumeric(LblTableNoStr1.Trim) = False Then
                            LblTableNoStr1 = LblTableNoStr1.Substring(0, LblTableNoStr1.Length - 5)
                        End If
                        If IsNumeric(LblTableNoStr1.Trim) = False Then
                            LblTableNoStr1 = LblTableNoStr1.Substring(0, LblTableNoStr1.Length - 5)
                        End If
                        ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (5,1,@NowDate," & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & ",1," & TableNoLiteral(LblTableNoStr1) & ")", True)
                        ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen5 = 0 WHERE (order_no = " & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & " AND Table_No = " & TableNoLiteral(LblTableNoStr1) & ")", False)
                    End If
                    mintPageSize = Integer.Parse(8)
                    btnExecute_Click()
                End If
            End If

            ' Every forward press ends with box 1 yellow and the other seven white, whichever path
            ' ran above.
            gbxOrderNo1.BackColor = Color.Yellow
            gbxOrderNo2.BackColor = Color.White
            gbxOrderNo3.BackColor = Color.White
            gbxOrderNo4.BackColor = Color.White
            gbxOrderNo5.BackColor = Color.White
            gbxOrderNo6.BackColor = Color.White
            gbxOrderNo7.BackColor = Color.White
            gbxOrderNo8.BackColor = Color.White

        ElseIf e.KeyCode = actionTypeCode1 Then
            ' IsNext is False after a back press. The box names are found exactly as in the
            ' forward branch.
            IsNext = False
            Dim strDgvOrderNo As String
            Dim LblcustNAmeSTR As String
            Dim strGbxOrderNo As String
            Dim StrLblOrderNo As String
            For Each Controls As Control In TableLayoutPanel1.Controls
                If TypeOf Controls Is GroupBox Then
                    If Controls.BackColor = Color.Yellow Then
                        Select Case Controls.Tag
                            Case 1
                                strGbxOrderNo = "gbxOrderNo8"
                                strDgvOrderNo = "dgvOrderNo8"
                                StrLblOrderNo = "LblOrderNo8"
                                LblcustNAmeSTR = "LblCustName8"

                            Case Else
                                strDgvOrderNo = "dgvOrderNo" & (CInt(Controls.Tag) - 1)
                                strGbxOrderNo = "gbxOrderNo" & (CInt(Controls.Tag) - 1)
                                StrLblOrderNo = "LblOrderNo" & (CInt(Controls.Tag) - 1)
                                LblcustNAmeSTR = "LblCustName" & (CInt(Controls.Tag) - 1)
                        End Select
                        Exit For
                    End If
                End If
            Next

            ' With rows in ds, MaxAllRow is first set from a COUNT(*) of this order's screen-5
            ' items, so it can be compared with the number of rows the grid holds.
            If ds.Tables(0).Rows.Count > 0 Then
                If CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).Tag = 0 Then
                    MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 5) AND Inv_No = " & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & "")
                Else
                    ' Table orders are counted by order_no and by the table number taken from the
                    ' customer label, which is cut the same way as in the forward branch.
                    Dim testStr As String = CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(LblcustNAmeSTR), Label).Text
                    Dim LblTableNoStr1 As String = testStr.Substring(5, testStr.Length - 5)
                    If IsNumeric(LblTableNoStr1.Trim) = False Then
                        LblTableNoStr1 = LblTableNoStr1.Substring(0, LblTableNoStr1.Length - 5)
                    End If
                    If IsNumeric(LblTableNoStr1.Trim) = False Then
                        LblTableNoStr1 = LblTableNoStr1.Substring(0, LblTableNoStr1.Length - 5)
                    End If
                    MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 5) AND order_no = " & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & " AND Table_No = " & TableNoLiteral(LblTableNoStr1) & "")
                End If

                ' A grid that is not empty and does not hold the full count is on a later page, so
                ' the whole order is reloaded and cut back. A grid holding every item, or none,
                ' falls to the Else and recalls the newest screen-5 transaction.
                If CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).RowCount <> MaxAllRow And CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).RowCount <> 0 Then

                    If CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).Tag = 0 Then
                        ' Unlike the forward query there is no IndexRow filter, so every item of
                        ' the order comes back, in subcategory order.
                        ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 5) AND Inv_No = " & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & " ORDER BY SubCategories.Sub_Cat_ID ", False)
                    Else
                        Dim testStr As String = CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(LblcustNAmeSTR), Label).Text
                        Dim LblTableNoStr1 As String = testStr.Substring(5, testStr.Length - 5)
                        If IsNumeric(LblTableNoStr1.Trim) = False Then
                            LblTableNoStr1 = LblTableNoStr1.Substring(0, LblTableNoStr1.Length - 5)
                        End If
                        If IsNumeric(LblTableNoStr1.Trim) = False Then
                            LblTableNoStr1 = LblTableNoStr1.Substring(0, LblTableNoStr1.Length - 5)
                        End If
                        ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 5) AND TempSlaveTable.Table_No = " & TableNoLiteral(LblTableNoStr1) & " AND TempSlaveTable.Order_No = " & CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(StrLblOrderNo), Label).Tag & "  ORDER BY SubCategories.Sub_Cat_ID ", False)
                    End If
                    If ds2.Tables(0).Rows.Count > 0 Then
                        ' Rows before the page being returned to are deleted from the reloaded
                        ' table. Example: 20 items, MaxViewRow 8 and 5 rows in the grid give 20 -
                        ' 8 - 5 = 7, so the loop runs for i = 0 to 6, which is seven deletions.
                        If ds2.Tables(0).Rows.Count - MaxViewRow - CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).RowCount > 0 Then
                            For i As Integer = 0 To ds2.Tables(0).Rows.Count - MaxViewRow - CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).RowCount - 1
                                ds2.Tables(0).Rows(i).Delete()
                            Next
                        End If
                        ' When the difference is zero or less, no row is deleted and the grid gets
                        ' the whole reloaded order.
                        CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).DataSource = ds2.Tables(0)
                    Else
                        ' No items came back, so the reload runs and MaxAllRow is reset to the
                        ' grid's new row count.
                        mintPageSize = Integer.Parse(8)
                        btnExecute_Click()
                        MaxAllRow = CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).RowCount
                    End If
                Else
                    ' The grid shows all of the order, or none, so the newest screen-5 transaction
                    ' by TransactionDate is undone. Its rows are deleted and ReturnToOrderScreen5
                    ' is set back to 1, which reverses what the forward key wrote. The order's
                    ' values are read from ds3 after the TOP(1) query.
                    mintPageSize = Integer.Parse(8)
                    ExecuteSelectQuery("SELECT Top(1) * FROM ScreensTransactions WHERE ScreenNo = 5 ORDER BY TransactionDate DESC")
                    ' With no screen-5 transaction at all, nothing is deleted or flagged, but the
                    ' reload below still runs.
                    If ds3.Tables(0).Rows.Count > 0 Then
                        ' IsTable is passed through its text and VB's Boolean conversion. "False"
                        ' or 0 choose the invoice path; "True" or a nonzero number choose the
                        ' table path.
                        If CType(ds3.Tables(0).Rows(0).Item("IsTable").ToString, Boolean) = False Then
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 5 AND IsTable = 0 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & "", False)
                            ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen5 = 1 WHERE (Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & ")", False)
                        Else
                            ' A table recall deletes the screen-5 table transactions for that
                            ' TableNo and order. An invoice recall deletes the screen-5 invoice
                            ' ones with that Invoice_No, not only the newest row.
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 5 AND IsTable = 1 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & " AND TableNo = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & "", False)
                            ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen5 = 1 WHERE (order_no = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & " AND Table_No = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & ")", False)
                        End If
                    End If
                    btnExecute_Click()
                    ' MaxAllRow is set to the grid's row count after the reload, so the next back
                    ' press compares against what is now shown.
                    MaxAllRow = CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).RowCount
                End If
            Else
                ' With no rows in ds the back key still recalls the newest screen-5 transaction,
                ' so an order can come back even when ds is empty.
                mintPageSize = Integer.Parse(8)
                ExecuteSelectQuery("SELECT Top(1) * FROM ScreensTransactions WHERE ScreenNo = 5 ORDER BY TransactionDate DESC")
                If ds3.Tables(0).Rows.Count > 0 Then
                    If CType(ds3.Tables(0).Rows(0).Item("IsTable").ToString, Boolean) = False Then
                        ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 5 AND IsTable = 0 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & "", False)
                        ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen5 = 1 WHERE (Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & ")", False)
                    Else
                        ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 5 AND IsTable = 1 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & " AND TableNo = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & "", False)
                        ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen5 = 1 WHERE (order_no = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & " AND Table_No = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & ")", False)
                    End If
                    btnExecute_Click()
                    MaxAllRow = CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).RowCount
                Else
                    ' When the first lookup finds nothing, the same TOP(1) query runs again, and
                    ' its result decides whether anything is recalled before the reload.
                    ExecuteSelectQuery("SELECT Top(1) * FROM ScreensTransactions WHERE ScreenNo = 5 ORDER BY TransactionDate DESC")
                    If ds3.Tables(0).Rows.Count > 0 Then
                        If CType(ds3.Tables(0).Rows(0).Item("IsTable").ToString, Boolean) = False Then
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 5 AND IsTable = 0 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & "", False)
                            ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen5 = 1 WHERE (Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & ")", False)
                        Else
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 5 AND IsTable = 1 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & " AND TableNo = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & "", False)
                            ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen5 = 1 WHERE (order_no = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString & " AND Table_No = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & ")", False)
                        End If
                    End If
                    btnExecute_Click()
                    MaxAllRow = CType(TableLayoutPanel1.Controls.Item(strGbxOrderNo).Controls(strDgvOrderNo), DataGridView).RowCount
                End If
            End If

            ' The back key also ends with box 1 yellow and the rest white.
            gbxOrderNo1.BackColor = Color.Yellow
            gbxOrderNo2.BackColor = Color.White
            gbxOrderNo3.BackColor = Color.White
            gbxOrderNo4.BackColor = Color.White
            gbxOrderNo5.BackColor = Color.White
            gbxOrderNo6.BackColor = Color.White
            gbxOrderNo7.BackColor = Color.White
            gbxOrderNo8.BackColor = Color.White

        ElseIf e.KeyCode = actionTypeCode2 Then

            ' Moves the highlight. Every box is first set white, then the box named by the yellow
            ' box's Tag turns yellow if it is visible, and box 1 does otherwise. For example, a
            ' yellow box with Tag "3" passes the highlight to gbxOrderNo3 when that box is
            ' visible. Only the first yellow box is used, and with none nothing changes.
            For Each Controls As Control In TableLayoutPanel1.Controls
                If TypeOf Controls Is GroupBox Then
                    If Controls.BackColor = Color.Yellow Then
                        gbxOrderNo1.BackColor = Color.White
                        gbxOrderNo2.BackColor = Color.White
                        gbxOrderNo3.BackColor = Color.White
                        gbxOrderNo4.BackColor = Color.White
                        gbxOrderNo5.BackColor = Color.White
                        gbxOrderNo6.BackColor = Color.White
                        gbxOrderNo7.BackColor = Color.White
                        gbxOrderNo8.BackColor = Color.White
                        ' Tag must hold text here. With late binding, + between a string and a
                        ' number tries numeric addition, so a numeric Tag would throw
                        ' InvalidCastException.
                        Dim strgbxorderno As String = "gbxOrderNo" + Controls.Tag
                        ' The lookup by name returns Nothing for a name that is not found, so a
                        ' Tag that names no box throws at the Visible check.
                        If TableLayoutPanel1.Controls(strgbxorderno).Visible = True Then
                            TableLayoutPanel1.Controls(strgbxorderno).BackColor = Color.Yellow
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
