Partial Public Class frm_OrderSecreen4X
    Inherits System.Windows.Forms.Form

    Private Sub frmOrderSecreen_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim DSIST As Integer = 0
        If Me.gbxOrderNo1.Visible = True Then DSIST = 1
        If Me.gbxOrderNo2.Visible = True Then DSIST = 2
        If Me.gbxOrderNo3.Visible = True Then DSIST = 3
        If Me.gbxOrderNo4.Visible = True Then DSIST = 4
        If Me.gbxOrderNo5.Visible = True Then DSIST = 5
        If Me.gbxOrderNo6.Visible = True Then DSIST = 6
        If Me.gbxOrderNo7.Visible = True Then DSIST = 7
        If Me.gbxOrderNo8.Visible = True Then DSIST = 8
        ExecuteUpdateQuery("UPDATE Screens SET DisplayOrderNo = " & DSIST & " WHERE ScreenNo = 4", False)
    End Sub

    Public Sub frmOrderSecreen4_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim NextKey As System.Windows.Forms.Keys
        Dim PrevKey As System.Windows.Forms.Keys
        Dim ExpandKey As System.Windows.Forms.Keys
        [Enum].TryParse(KeyStr, NextKey)
        [Enum].TryParse(Key1Str, PrevKey)
        [Enum].TryParse(Key2Str, ExpandKey)
        Dim DGVNAME As String
        Dim GBXNAME As String
        Dim LBLNAME As String
        Dim LBLNAME2 As String
        If e.KeyCode = NextKey Then
            IsNext = True
            For Each ctrl As Control In Me.TableLayoutPanel1.Controls()
                If TypeOf ctrl Is GroupBox Then
                    If ctrl.BackColor = Color.Yellow Then
                        If ctrl.Tag = 1 Then
                            GBXNAME = "gbxOrderNo" & 8
                            DGVNAME = "dgvOrderNo" & 8
                            LBLNAME = "LblOrderNo" & 8
                            LBLNAME2 = "LblCustName" & 8
                        Else
                            DGVNAME = "dgvOrderNo" & ctrl.Tag - 1
                            GBXNAME = "gbxOrderNo" & ctrl.Tag - 1
                            LBLNAME = "LblOrderNo" & ctrl.Tag - 1
                            LBLNAME2 = "LblCustName" & ctrl.Tag - 1
                        End If
                        Exit For
                    End If
                End If
            Next
            If DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).DisplayedRowCount(False) < DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).RowCount AndAlso DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).Rows(DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).DisplayedRowCount(False) - 1).Index <> DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).Rows(DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).RowCount - 1).Index Then
                MaxViewRow = DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).DisplayedRowCount(False)
                Dim UnseenRows As New System.Collections.Generic.List(Of String)
                For RowNo As Integer = DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).DisplayedRowCount(False) To DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).RowCount - 1
                    UnseenRows.Add(CLng(DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).Rows(RowNo).Cells(2).Value).ToString())
                Next
                Dim UnseenIndexRows As String = String.Join(",", UnseenRows)
                If DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).Tag = 0 Then
                    ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 4) AND Inv_No = " & DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME), Label).Tag & " AND IndexRow IN (" & UnseenIndexRows & ") ORDER BY SubCategories.Sub_Cat_ID ", False)
                Else
                    Dim NoStr As String = DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME2), Label).Text
                    Dim No As String = NoStr.Substring(5, NoStr.Length - 5)
                    If Not IsNumeric(No.Trim) Then No = No.Substring(0, No.Length - 5)
                    If Not IsNumeric(No.Trim) Then No = No.Substring(0, No.Length - 5)
                    ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 4) AND TempSlaveTable.Table_No = " & No & " AND TempSlaveTable.Order_No = " & DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME), Label).Tag & " AND IndexRow IN (" & UnseenIndexRows & ") ORDER BY SubCategories.Sub_Cat_ID ", False)
                End If
                If ds2.Tables(0).Rows.Count > 0 Then
                    DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).DataSource = ds2.Tables(0)
                End If
            Else
                If ds.Tables(0).Rows.Count > 0 Then
                    If DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).Tag = 0 Then
                        ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (4,1,@NowDate," & DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME), Label).Tag & ",0,0)", True)
                        ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen4 = 0 WHERE (Invoice_No = " & DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME), Label).Tag & ")", False)
                    Else
                        Dim NoStr As String = DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME2), Label).Text
                        Dim No As String = NoStr.Substring(5, NoStr.Length - 5)
                        If Not IsNumeric(No.Trim) Then No = No.Substring(0, No.Length - 5)
                        If Not IsNumeric(No.Trim) Then No = No.Substring(0, No.Length - 5)
                        ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (4,1,@NowDate," & DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME), Label).Tag & ",1," & No & ")", True)
                        ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen4 = 0 WHERE (order_no = " & DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME), Label).Tag & " AND Table_No = " & No & ")", False)
                    End If
                    mintPageSize = Int32.Parse(8)
                    btnExecute_Click()
                End If
            End If
            gbxOrderNo1.BackColor = Color.Yellow
            gbxOrderNo2.BackColor = Color.White
            gbxOrderNo3.BackColor = Color.White
            gbxOrderNo4.BackColor = Color.White
            gbxOrderNo5.BackColor = Color.White
            gbxOrderNo6.BackColor = Color.White
            gbxOrderNo7.BackColor = Color.White
            gbxOrderNo8.BackColor = Color.White
        ElseIf e.KeyCode = PrevKey Then
            IsNext = False
            For Each ctrl As Control In Me.TableLayoutPanel1.Controls()
                If TypeOf ctrl Is GroupBox Then
                    If ctrl.BackColor = Color.Yellow Then
                        If ctrl.Tag = 1 Then
                            GBXNAME = "gbxOrderNo" & 8
                            DGVNAME = "dgvOrderNo" & 8
                            LBLNAME = "LblOrderNo" & 8
                            LBLNAME2 = "LblCustName" & 8
                        Else
                            DGVNAME = "dgvOrderNo" & ctrl.Tag - 1
                            GBXNAME = "gbxOrderNo" & ctrl.Tag - 1
                            LBLNAME = "LblOrderNo" & ctrl.Tag - 1
                            LBLNAME2 = "LblCustName" & ctrl.Tag - 1
                        End If
                        Exit For
                    End If
                End If
            Next
            If ds.Tables(0).Rows.Count > 0 Then
                If DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).Tag = 0 Then
                    MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 4) AND Inv_No = " & DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME), Label).Tag)
                Else
                    Dim NoStr As String = DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME2), Label).Text
                    Dim No As String = NoStr.Substring(5, NoStr.Length - 5)
                    If Not IsNumeric(No.Trim) Then No = No.Substring(0, No.Length - 5)
                    If Not IsNumeric(No.Trim) Then No = No.Substring(0, No.Length - 5)
                    MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 4) AND order_no = " & DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME), Label).Tag & " AND Table_No = " & No)
                End If
                If DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).RowCount <> MaxAllRow And DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).RowCount <> 0 Then
                    If DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).Tag = 0 Then
                        ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 4) AND Inv_No = " & DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME), Label).Tag & " ORDER BY SubCategories.Sub_Cat_ID ", False)
                    Else
                        Dim NoStr As String = DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME2), Label).Text
                        Dim No As String = NoStr.Substring(5, NoStr.Length - 5)
                        If Not IsNumeric(No.Trim) Then No = No.Substring(0, No.Length - 5)
                        If Not IsNumeric(No.Trim) Then No = No.Substring(0, No.Length - 5)
                        ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 4) AND TempSlaveTable.Table_No = " & No & " AND TempSlaveTable.Order_No = " & DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(LBLNAME), Label).Tag & "  ORDER BY SubCategories.Sub_Cat_ID ", False)
                    End If
                    If ds2.Tables(0).Rows.Count > 0 Then
                        If (ds2.Tables(0).Rows.Count - MaxViewRow - DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).RowCount) > 0 Then
                            For index = 0 To ds2.Tables(0).Rows.Count - MaxViewRow - DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).RowCount - 1
                                ds2.Tables(0).Rows(index).Delete()
                            Next
                        End If

                        DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).DataSource = ds2.Tables(0)
                    Else
                        mintPageSize = Int32.Parse(8)
                        btnExecute_Click()
                        MaxAllRow = DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).RowCount
                    End If
                Else
                    mintPageSize = Int32.Parse(8)
                    ExecuteSelectQuery("SELECT Top(1) * FROM ScreensTransactions WHERE ScreenNo = 4 ORDER BY TransactionDate DESC")
                    If ds3.Tables(0).Rows.Count > 0 Then
                        If ds3.Tables(0).Rows(0)("IsTable").ToString = False Then
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 4 AND IsTable = 0 AND Invoice_No = " & ds3.Tables(0).Rows(0)("Invoice_No").ToString, False)
                            ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen4 = 1 WHERE (Invoice_No = " & ds3.Tables(0).Rows(0)("Invoice_No").ToString & ")", False)
                        Else
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 4 AND IsTable = 1 AND Invoice_No = " & ds3.Tables(0).Rows(0)("Invoice_No").ToString & " AND TableNo = " & ds3.Tables(0).Rows(0)("TableNo").ToString, False)
                            ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen4 = 1 WHERE (order_no = " & ds3.Tables(0).Rows(0)("Invoice_No").ToString & " AND Table_No = " & ds3.Tables(0).Rows(0)("TableNo").ToString & ")", False)
                        End If
                    End If
                    btnExecute_Click()
                    MaxAllRow = DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).RowCount
                End If
            Else
                mintPageSize = Int32.Parse(8)
                ExecuteSelectQuery("SELECT Top(1) * FROM ScreensTransactions WHERE ScreenNo = 4 ORDER BY TransactionDate DESC")
                If ds3.Tables(0).Rows.Count > 0 Then
                    If ds3.Tables(0).Rows(0)("IsTable").ToString = False Then
                        ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 4 AND IsTable = 0 AND Invoice_No = " & ds3.Tables(0).Rows(0)("Invoice_No").ToString, False)
                        ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen4 = 1 WHERE (Invoice_No = " & ds3.Tables(0).Rows(0)("Invoice_No").ToString & ")", False)
                    Else
                        ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 4 AND IsTable = 1 AND Invoice_No = " & ds3.Tables(0).Rows(0)("Invoice_No").ToString & " AND TableNo = " & ds3.Tables(0).Rows(0)("TableNo").ToString, False)
                        ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen4 = 1 WHERE (order_no = " & ds3.Tables(0).Rows(0)("Invoice_No").ToString & " AND Table_No = " & ds3.Tables(0).Rows(0)("TableNo").ToString & ")", False)
                    End If
                    btnExecute_Click()
                    MaxAllRow = DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).RowCount
                Else
                    ExecuteSelectQuery("SELECT Top(1) * FROM ScreensTransactions WHERE ScreenNo = 4 ORDER BY TransactionDate DESC")
                    If ds3.Tables(0).Rows.Count > 0 Then
                        If ds3.Tables(0).Rows(0)("IsTable").ToString = False Then
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 4 AND IsTable = 0 AND Invoice_No = " & ds3.Tables(0).Rows(0)("Invoice_No").ToString, False)
                            ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen4 = 1 WHERE (Invoice_No = " & ds3.Tables(0).Rows(0)("Invoice_No").ToString & ")", False)
                        Else
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 4 AND IsTable = 1 AND Invoice_No = " & ds3.Tables(0).Rows(0)("Invoice_No").ToString & " AND TableNo = " & ds3.Tables(0).Rows(0)("TableNo").ToString, False)
                            ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen4 = 1 WHERE (order_no = " & ds3.Tables(0).Rows(0)("Invoice_No").ToString & " AND Table_No = " & ds3.Tables(0).Rows(0)("TableNo").ToString & ")", False)
                        End If
                    End If
                    btnExecute_Click()
                    MaxAllRow = DirectCast(Me.TableLayoutPanel1.Controls(GBXNAME).Controls(DGVNAME), DataGridView).RowCount
                End If
            End If
            gbxOrderNo1.BackColor = Color.Yellow
            gbxOrderNo2.BackColor = Color.White
            gbxOrderNo3.BackColor = Color.White
            gbxOrderNo4.BackColor = Color.White
            gbxOrderNo5.BackColor = Color.White
            gbxOrderNo6.BackColor = Color.White
            gbxOrderNo7.BackColor = Color.White
            gbxOrderNo8.BackColor = Color.White
        ElseIf e.KeyCode = ExpandKey Then
            For Each ctrl As Control In Me.TableLayoutPanel1.Controls()
                If TypeOf ctrl Is GroupBox Then
                    If ctrl.BackColor = Color.Yellow Then
                        gbxOrderNo1.BackColor = Color.White
                        gbxOrderNo2.BackColor = Color.White
                        gbxOrderNo3.BackColor = Color.White
                        gbxOrderNo4.BackColor = Color.White
                        gbxOrderNo5.BackColor = Color.White
                        gbxOrderNo6.BackColor = Color.White
                        gbxOrderNo7.BackColor = Color.White
                        gbxOrderNo8.BackColor = Color.White

                        Dim SelGbxName As String = "gbxOrderNo" + ctrl.Tag
                        If Me.TableLayoutPanel1.Controls(SelGbxName).Visible = True Then
                            Me.TableLayoutPanel1.Controls(SelGbxName).BackColor = Color.Yellow
                        Else
                            gbxOrderNo1.BackColor = Color.Yellow
                        End If
                        Exit For
                    End If
                End If
            Next
        End If

    End Sub


End Class
