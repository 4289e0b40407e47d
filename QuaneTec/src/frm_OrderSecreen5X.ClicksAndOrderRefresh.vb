' Pages the order-item grids of the form's order panels and clears finished orders from the
' screen. Refresh2 finds the highlighted GroupBox in TableLayoutPanel1 and works out the control
' names of the panel before it. When that panel's grid has rows hidden below its visible area, it
' reloads the grid with only those rows through ExecuteSlaveQuery and the shared ds2. Otherwise,
' if the shared ds has rows, it logs a ScreensTransactions row, clears the order's
' ReturnToOrderScreen1 flag and reloads through btnExecute_Click. Each call ends with gbxOrderNo1
' highlighted and the other seven panels white.
Imports System.Data.SqlClient
Imports System.Net.Security
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography.X509Certificates
Imports System.CodeDom
Imports POSBuissnes
Imports System.Media
Imports System.Data.SqlTypes
Imports System.Runtime.Remoting
Imports POSBuissnes.Slave
Imports System.Data.OleDb
Imports System.Runtime.CompilerServices
Imports POSBuissnes.Omni
Imports POSBuissnes.Partners
Imports POSBuissnes.Users
Imports POSBuissnes.Birthdays
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports System.IO.Ports

Partial Public Class frm_OrderSecreen5X
    Inherits System.Windows.Forms.Form

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click


    End Sub

    Private Sub lblTimeEnd1_Click(sender As Object, e As EventArgs) Handles lblTimeEnd1.Click

    End Sub

    Private Sub LblOrderNo1_Click(sender As Object, e As EventArgs) Handles LblOrderNo1.Click

    End Sub


    Private Sub gbxOrderNo1_Enter(sender As Object, e As EventArgs) Handles gbxOrderNo1.Enter

    End Sub


    ''' <summary>
    ''' Needs one yellow GroupBox with a numeric Tag in TableLayoutPanel1. Without one, the four
    ''' name variables stay Nothing before the control lookups below.
    ''' </summary>
    Sub Refresh2()


        IsNext = True
        Dim lblOrderNo As String
        Dim gbxOrderNo As String
        Dim dgvOrderNo As String
        Dim lblCustName As String

        ' Only the first yellow GroupBox found is used, because of the Exit For.
        For Each Ctrl As Control In TableLayoutPanel1.Controls
            If TypeOf Ctrl Is GroupBox Then
                If Ctrl.BackColor = Color.Yellow Then
                    ' The target is the panel before the yellow one, with 1 wrapping to 8. For
                    ' example, Tag 3 gives gbxOrderNo2, dgvOrderNo2, LblOrderNo2 and LblCustName2,
                    ' while Tag 1 gives the names ending in 8.
                    Select Case Ctrl.Tag
                        Case 1
                            gbxOrderNo = "gbxOrderNo8"
                            dgvOrderNo = "dgvOrderNo8"
                            lblOrderNo = "LblOrderNo8"
                            lblCustName = "LblCustName8"
                        Case Else
                            dgvOrderNo = "dgvOrderNo" & CInt(Ctrl.Tag) - 1
                            gbxOrderNo = "gbxOrderNo" & CInt(Ctrl.Tag) - 1
                            lblOrderNo = "LblOrderNo" & CInt(Ctrl.Tag) - 1
                            lblCustName = "LblCustName" & CInt(Ctrl.Tag) - 1

                    End Select
                    Exit For

                End If


            End If

        Next

        ' Rows(i).Index equals i, so this holds only when at least two rows are not fully shown.
        ' With 10 rows and 7 shown, row 7 differs from row 9 and the grid is paged. With 9 shown,
        ' row 9 is the last row, so the else branch runs instead.
        If DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).DisplayedRowCount(False) < DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).RowCount AndAlso DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).Rows(DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).DisplayedRowCount(False)).Index <> DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).Rows(DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).RowCount - 1).Index Then
            ' Stores the number of fully visible rows in the form-level MaxViewRow.
            MaxViewRow = DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).DisplayedRowCount(False)
            ' Cells(2) is IndexRow, the third column of the queries below. The next page takes
            ' the rows from the first one not fully shown to the last one in the grid.
            Dim MaxViewRowIndex As Integer = CInt(DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).Rows(DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).DisplayedRowCount(False)).Cells(2).Value)
            Dim UnseenRows As New System.Collections.Generic.List(Of String)
            ' Collects the IndexRow of every row from the first partly hidden one through the last
            ' one.
            For RowNo As Integer = DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).DisplayedRowCount(False) To DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).RowCount - 1
                UnseenRows.Add(CLng(DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).Rows(RowNo).Cells(2).Value).ToString())
            Next
            ' Builds the list for the SQL IN clause. For example, values 41, 42 and 45 become
            ' "41,42,45".
            Dim UnseenIndexRows As String = String.Join(",", UnseenRows)
            ' Grid Tag 0 means an invoice order, read from SlaveInv by the invoice number held in
            ' the order label's Tag. Any other Tag means a table order, read from TempSlaveTable.
            If DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).Tag = 0 Then
                ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 1) AND Inv_No = " & CLng(DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(lblOrderNo), Label).Tag) & " AND IndexRow IN (" & UnseenIndexRows & ") ORDER BY SubCategories.Sub_Cat_ID ", False)
            Else
                Dim InvStr As String = DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(lblCustName), Label).Text
                Dim TableNo As String
                ' The table number is taken from the customer label text after dropping its first
                ' five characters. For example, five prefix characters followed by " 12" leave "
                ' 12", which passes IsNumeric once trimmed.
                TableNo = InvStr.Substring(5, InvStr.Length - 5)

                ' If the rest is still not numeric, the last five characters are dropped, at most
                ' twice in all.
                If Not IsNumeric(TableNo.Trim) Then
                    TableNo = TableNo.Substring(0, TableNo.Length - 5)
                End If
                If Not IsNumeric(TableNo.Trim) Then
                    TableNo = TableNo.Substring(0, TableNo.Length - 5)
                End If
                ' Selects the same unseen rows for a table order, matched on both table number and
                ' order number.
                ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 1) AND TempSlaveTable.Table_No = " & CLng(TableNo) & " AND TempSlaveTable.Order_No = " & CLng(DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(lblOrderNo), Label).Tag) & " AND IndexRow IN (" & UnseenIndexRows & ") ORDER BY SubCategories.Sub_Cat_ID ", False)

            End If

            ' ExecuteSlaveQuery fills ds2. An empty result leaves the grid showing its current
            ' rows.
            If ds2.Tables(0).Rows.Count > 0 Then
                DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).DataSource = ds2.Tables(0)

            End If

        Else
            ' Reached when no further page is left in the target grid. Nothing is logged or
            ' reloaded unless the shared ds holds rows.
            If ds.Tables(0).Rows.Count > 0 Then

                If DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(dgvOrderNo), DataGridView).Tag = 0 Then
                    ' Logs screen 1, transaction type 1, for the invoice with IsTable 0 and
                    ' TableNo 0. True is passed with this call, whose statement uses the @NowDate
                    ' parameter.
                    ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (1,1,@NowDate," & CLng(DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(lblOrderNo), Label).Tag) & ",0,0)", True)
                    ' Clearing the flag for the invoice follows the log entry.
                    ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen1 = 0 WHERE (Invoice_No = " & CLng(DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(lblOrderNo), Label).Tag) & ")", False)
                Else
                    ' Same table-number parsing as in the paging branch.
                    Dim InvStr As String = DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(lblCustName), Label).Text
                    Dim TableNo As String
                    TableNo = InvStr.Substring(5, InvStr.Length - 5)


                    If Not IsNumeric(TableNo.Trim) Then
                        TableNo = TableNo.Substring(0, TableNo.Length - 5)
                    End If
                    If Not IsNumeric(TableNo.Trim) Then
                        TableNo = TableNo.Substring(0, TableNo.Length - 5)
                    End If

                    ' Same log entry for a table order, with IsTable 1 and the parsed table
                    ' number.
                    ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (1,1,@NowDate," & CLng(DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(lblOrderNo), Label).Tag) & ",1," & CLng(TableNo) & ")", True)
                    ' Clears the flag on the TempSlaveTable rows for this order and table.
                    ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen1 = 0 WHERE (order_no = " & CLng(DirectCast(TableLayoutPanel1.Controls.Item(gbxOrderNo).Controls(lblOrderNo), Label).Tag) & " AND Table_No = " & CLng(TableNo) & ")", False)

                End If

                ' Sets the page size to 8 before the reload.
                mintPageSize = Integer.Parse(8)


                ' Reloads the panels after the order has been logged and its flag cleared.
                btnExecute_Click()

            End If
        End If
        ' Runs on every path, so the next call starts its search from gbxOrderNo1 being the yellow
        ' box.
        Me.gbxOrderNo1.BackColor = Color.Yellow
        Me.gbxOrderNo2.BackColor = Color.White
        Me.gbxOrderNo3.BackColor = Color.White
        Me.gbxOrderNo4.BackColor = Color.White
        Me.gbxOrderNo5.BackColor = Color.White
        Me.gbxOrderNo6.BackColor = Color.White
        Me.gbxOrderNo7.BackColor = Color.White
        Me.gbxOrderNo8.BackColor = Color.White

    End Sub

End Class
