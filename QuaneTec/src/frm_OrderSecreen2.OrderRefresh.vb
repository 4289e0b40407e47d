Partial Public Class frm_OrderSecreen2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on the slot just before the highlighted one: it either loads the rows below that
    ''' slot's grid view or, once no more are hidden, records the order as handled and clears its
    ''' return flag, then moves the highlight back to slot 1.
    ''' </summary>
    Public Sub Refresh2()
        IsNext = True
        Dim DataGviewName As String
        Dim GroupName As String
        Dim LblInvNo As String
        Dim LblPartyName As String

        ' The first yellow GroupBox in the panel decides the slot, and the loop stops there. The
        ' control names are only built when such a box is found.
        For Each Ctrl As Control In TableLayoutPanel1.Controls
            If TypeOf (Ctrl) Is GroupBox Then
                If Ctrl.BackColor = Color.Yellow Then

                    ' Tag 1 wraps around to slot 8, and any other Tag picks the slot before it.
                    ' The & operator binds more loosely than -, so Tag 3 gives "dgvOrderNo2",
                    ' "gbxOrderNo2" and so on.
                    If Ctrl.Tag = 1 Then
                        GroupName = "gbxOrderNo8"
                        DataGviewName = "dgvOrderNo8"
                        LblInvNo = "LblOrderNo8"
                        LblPartyName = "LblCustName8"
                    Else
                        DataGviewName = "dgvOrderNo" & CInt(Ctrl.Tag) - 1
                        GroupName = "gbxOrderNo" & CInt(Ctrl.Tag) - 1
                        LblInvNo = "LblOrderNo" & CInt(Ctrl.Tag) - 1
                        LblPartyName = "LblCustName" & CInt(Ctrl.Tag) - 1
                    End If

                    Exit For
                End If
            End If
        Next

        ' DisplayedRowCount(False) counts only fully visible rows, so this holds when at least two
        ' rows lie past the view. With 10 rows and 6 shown, row 6 is not row 9, so it is true.
        ' With 7 rows and 6 shown, row 6 is the last row, so it is false.
        If DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(DataGviewName), DataGridView).DisplayedRowCount(False) < DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(DataGviewName), DataGridView).RowCount AndAlso DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(DataGviewName), DataGridView).Rows(DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(DataGviewName), DataGridView).DisplayedRowCount(False)).Index <> DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(DataGviewName), DataGridView).Rows(DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(DataGviewName), DataGridView).RowCount - 1).Index Then
            MaxViewRow = DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(DataGviewName), DataGridView).DisplayedRowCount(False)
            ' Cell 2 of the first row that is not fully shown is the IndexRow column of these
            ' queries' results. The next query asks only for rows after it.
            Dim intpre As Integer = DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(DataGviewName), DataGridView).Rows(DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(DataGviewName), DataGridView).DisplayedRowCount(False)).Cells(2).Value


            'the last item inserted
            If DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(DataGviewName), DataGridView).Tag = 0 Then
                ' A grid Tag of 0 takes the invoice path, which reads SlaveInv by invoice number.
                ' Any other Tag reads TempSlaveTable by table and order number.
                ExecuteSlaveQuery("SELECT     dbo.Products.P_EDesc as Ptoducts_Desc, dbo.SlaveInv.Qty, dbo.SlaveInv.IndexRow FROM         dbo.SlaveInv INNER JOIN " &
                                  " dbo.SubCategories ON dbo.SlaveInv.Sub_Cat_ID = dbo.SubCategories.Sub_Cat_ID INNER JOIN " &
                                  " dbo.Products ON dbo.SubCategories.Sub_Cat_ID = dbo.Products.P_SubCat_No AND " &
                                  "dbo.SlaveInv.Item_Barcode = dbo.Products.P_Barcode LEFT OUTER JOIN " &
                                  " dbo.Screens ON dbo.SubCategories.Secondary_Printer = dbo.Screens.ScreenNo " &
                                  " WHERE (Screens.ScreenNo = 2) AND Inv_No = " & DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(LblInvNo), Label).Tag & " AND IndexRow > " & intpre & " ORDER BY SubCategories.Sub_Cat_ID ", False)
            Else
                Dim str As String = DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(LblPartyName), Label).Text
                ' The first 5 characters of the customer label are dropped. If what is left is not
                ' numeric, its last 5 are dropped as well, so "XXXXX12YYYYY" gives "12". A text
                ' shorter than 5 characters makes Substring throw.
                Dim str1 As String = str.Substring(5, str.Length - 5)

                If IsNumeric(str1.Trim) Then

                Else
                    str1 = str1.Substring(0, str1.Length - 5)
                End If

                ExecuteSlaveQuery(" SELECT  dbo.Products.P_EDesc as Ptoducts_Desc , " &
                              "  dbo.TempSlaveTable.Qty, dbo.TempSlaveTable.IndexRow  FROM " &
                              "   dbo.TempSlaveTable INNER JOIN " &
                              "dbo.SubCategories ON dbo.TempSlaveTable.Sub_Cat_ID = dbo.SubCategories.Sub_Cat_ID INNER JOIN " &
                              "  dbo.Products ON dbo.SubCategories.Sub_Cat_ID = dbo.Products.P_SubCat_No AND " &
                              "dbo.TempSlaveTable.Item_Barcode = dbo.Products.P_Barcode LEFT OUTER JOIN " &
                              " dbo.Screens ON dbo.SubCategories.Secondary_Printer = dbo.Screens.ScreenNo " &
                              " WHERE (Screens.ScreenNo = 2) AND TempSlaveTable.Table_No = " & str1 & " AND TempSlaveTable.Order_No = " &
                              DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(LblInvNo), Label).Tag & " AND IndexRow > " & intpre & " ORDER BY SubCategories.Sub_Cat_ID ", False)
            End If

            ' The grid is rebound only when rows come back. Otherwise it keeps its current
            ' contents.
            If ds2.Tables(0).Rows.Count > 0 Then
                DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(DataGviewName), DataGridView).DataSource = ds2.Tables(0)
            End If

        Else

            ' This is reached when no rows are hidden past the view. The insert and the flag
            ' update run only if the first table of ds has rows.
            If ds.Tables(0).Rows.Count > 0 Then
                If DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(DataGviewName), DataGridView).Tag = 0 Then
                    ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (2,1,@NowDate," &
                                       DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(LblInvNo), Label).Tag & ",0,0)", True)
                    ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen2 = 0 WHERE (Invoice_No = " & DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(LblInvNo), Label).Tag & ")", False)
                Else
                    Dim str As String = DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(LblPartyName), Label).Text


                    Dim str1 As String = str.Substring(5, str.Length - 5)

                    If IsNumeric(str1.Trim) Then
                    Else
                        str1 = str1.Substring(0, str1.Length - 5)
                    End If

                    ' This branch runs the numeric check twice, so up to 10 trailing characters
                    ' can be removed. The load branch above removes at most 5.
                    If IsNumeric(str1.Trim) Then

                    Else
                        str1 = str1.Substring(0, str1.Length - 5)
                    End If

                    ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (2,1,@NowDate," & DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(LblInvNo), Label).Tag & ",1," & str1 & ")", True)
                    ' The return flag is cleared only for the row that matches both this order
                    ' number and this table number.
                    ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen2 = 0 WHERE (order_no = " & DirectCast(Me.TableLayoutPanel1.Controls(GroupName).Controls(LblInvNo), Label).Tag & " AND Table_No = " & str1 & ")", False)
                End If
                ' The page size is set to 8 before btnExecute_Click runs.
                mintPageSize = Integer.Parse(8)
                btnExecute_Click()
            End If

        End If
        ' This runs on every path, so the next call always begins by looking at gbxOrderNo1 as the
        ' highlighted box.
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
