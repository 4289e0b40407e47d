Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Menu
Imports CrystalDecisions.CrystalReports.Engine
Imports POSBuissnes

Partial Public Class frm_OrderSecreen1X
    Inherits System.Windows.Forms.Form

#Region "Paging Properies "
#End Region

    ''' <summary>
    ''' Acts on the panel before the yellow one, wrapping from panel 1 to panel 8. It either moves
    ''' that panel's grid on to its next lines or, when the order is fully shown, marks it done and
    ''' reloads the page of orders.
    ''' </summary>
    Public Sub Refresh2()

        ' btnExecute_Click reads IsNext, though it runs the same query for either value.
        IsNext = True
        Dim TableLayoutPanel1Name As Control
        Dim dgvOrderNo As String
        Dim gbxOrderNo As String
        Dim LblOrderNo As String
        Dim LblCustName As String


        ' Stops at the first yellow GroupBox. Other control types are skipped.
        For Each TableLayoutPanel1Name In TableLayoutPanel1.Controls
            If TypeOf TableLayoutPanel1Name Is GroupBox Then
                If TableLayoutPanel1Name.BackColor = Color.Yellow Then
                    ' Tag 3 selects the controls numbered 2, and Tag 1 wraps to the controls
                    ' numbered 8.
                    Select Case TableLayoutPanel1Name.Tag
                        Case 1
                            gbxOrderNo = "gbxOrderNo8"
                            dgvOrderNo = "dgvOrderNo8"
                            LblOrderNo = "LblOrderNo8"
                            LblCustName = "LblCustName8"
                        Case Else
                            dgvOrderNo = "dgvOrderNo" & CInt(TableLayoutPanel1Name.Tag) - 1
                            gbxOrderNo = "gbxOrderNo" & CInt(TableLayoutPanel1Name.Tag) - 1
                            LblOrderNo = "LblOrderNo" & CInt(TableLayoutPanel1Name.Tag) - 1
                            LblCustName = "LblCustName" & CInt(TableLayoutPanel1Name.Tag) - 1
                    End Select
                    Exit For
                End If
            End If
        Next

        ' Pages only when at least two rows are hidden, because the row just past the displayed
        ' ones must not be the last. With 10 rows and 8 shown it pages on. With 9 rows and 8 shown
        ' the order counts as finished.
        If CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(dgvOrderNo), DataGridView).DisplayedRowCount(False) < CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(dgvOrderNo), DataGridView).RowCount AndAlso CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(dgvOrderNo), DataGridView).Rows(CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(dgvOrderNo), DataGridView).DisplayedRowCount(False)).Index <> CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(dgvOrderNo), DataGridView).Rows(CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(dgvOrderNo), DataGridView).RowCount - 1).Index Then

            MaxViewRow = CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(dgvOrderNo), DataGridView).DisplayedRowCount(False)
            ' Cell 2 is IndexRow. The next query takes only lines with a greater IndexRow, so the
            ' grid's data source is replaced by the following lines.
            Dim RowIndexX As Integer = CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(dgvOrderNo), DataGridView).Rows(CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(dgvOrderNo), DataGridView).DisplayedRowCount(False) - 1).Cells(2).Value

            ' Grid Tag 0 means the lines came from SlaveInv by invoice. Otherwise they came from
            ' TempSlaveTable by order and table.
            If CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(dgvOrderNo), DataGridView).Tag = 0 Then


                ExecuteSlaveQuery(" SELECT  dbo.Products.P_EDesc  + case charindex('-',SlaveInv.Ptoducts_Desc,1)" & " when  0 then ' ' else (right(SlaveInv.Ptoducts_Desc,  len(SlaveInv.Ptoducts_Desc)-charindex('-',SlaveInv.Ptoducts_Desc,1))) end as 'Ptoducts_Desc', dbo.SlaveInv.Qty, dbo.SlaveInv.IndexRow FROM   SlaveInv INNER JOIN  SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID INNER JOIN   Products ON SlaveInv.Item_Barcode = Products.P_Barcode LEFT OUTER JOIN    Screens ON dbo.SubCategories.Secondary_Printer = Screens.ScreenNo  WHERE (Screens.ScreenNo = 1) AND Inv_No = " & CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(LblOrderNo), Label).Tag & " AND IndexRow > " & RowIndexX & " ORDER BY SubCategories.Sub_Cat_ID ", False)

            Else
                Dim OrderNoX As String
                OrderNoX = CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(LblCustName), Label).Text
                ' The table number is the name label text after its first five characters. When
                ' that is not numeric, its last five characters are dropped as well.
                Dim OrderNo2X As String = OrderNoX.Substring(5, OrderNoX.Length - 5)

                If Not IsNumeric(OrderNo2X.Trim) Then
                    OrderNo2X = OrderNo2X.Substring(0, OrderNo2X.Length - 5)
                End If

                ExecuteSlaveQuery("SELECT    dbo.Products.P_EDesc  +  case charindex('-',TempSlaveTable.Ptoducts_Desc,1)" & " when  0 then ' ' else (right(TempSlaveTable.Ptoducts_Desc,  len(TempSlaveTable.Ptoducts_Desc)-charindex('-',TempSlaveTable.Ptoducts_Desc,1))) end as 'Ptoducts_Desc' ,   TempSlaveTable.Qty, dbo.TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON dbo.TempSlaveTable.Sub_Cat_ID = dbo.SubCategories.Sub_Cat_ID INNER JOIN Products ON dbo.SubCategories.Sub_Cat_ID = dbo.Products.P_SubCat_No AND dbo.TempSlaveTable.Item_Barcode = dbo.Products.P_Barcode LEFT OUTER JOIN   Screens ON dbo.SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 1) AND TempSlaveTable.Table_No = " & OrderNo2X & " AND TempSlaveTable.Order_No = " & CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(LblOrderNo), Label).Tag & " AND IndexRow > " & RowIndexX & " ORDER BY SubCategories.Sub_Cat_ID ", False)
            End If

            ' With no further lines, the grid keeps the lines it already shows.
            If ds2.Tables(0).Rows.Count > 0 Then
                CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(dgvOrderNo), DataGridView).DataSource = ds2.Tables(0)
            End If
        Else
            ' Runs only when the current page has orders. The order counts as fully shown, so a
            ' ScreensTransactions row of type 1 is written for screen 1. ReturnToOrderScreen1 is
            ' then cleared so the filter in btnExecute_Click no longer returns it.
            If ds.Tables(0).Rows.Count > 0 Then
                If CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(dgvOrderNo), DataGridView).Tag = 0 Then
                    ' Passing True binds @NowDate to the current time.
                    ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (1,1,@NowDate," & CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(LblOrderNo), Label).Tag & ",0,0)", True)
                    ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen1 = 0 WHERE (Invoice_No = " & CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(LblOrderNo), Label).Tag & ")", False)
                Else
                    Dim OrderNoX As String
                    OrderNoX = CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(LblCustName), Label).Text
                    Dim OrderNo2X As String = OrderNoX.Substring(5, OrderNoX.Length - 5)

                    If Not IsNumeric(OrderNo2X.Trim) Then
                        OrderNo2X = OrderNo2X.Substring(0, OrderNo2X.Length - 5)
                    End If
                    ' This branch trims twice, so a text with two non-numeric five-character tails
                    ' still yields the number.
                    If Not IsNumeric(OrderNo2X.Trim) Then
                        OrderNo2X = OrderNo2X.Substring(0, OrderNo2X.Length - 5)
                    End If

                    ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (1,1,@NowDate," & CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(LblOrderNo), Label).Tag & ",1," & OrderNo2X & ")", True)
                    ' For table orders, the flag is cleared in TempSlaveTable by order and table
                    ' number.
                    ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen1 = 0 WHERE (order_no = " & CType(TableLayoutPanel1.Controls(gbxOrderNo).Controls(LblOrderNo), Label).Tag & " AND Table_No = " & OrderNo2X & ")", False)
                End If
                ' Reloads the first page of up to eight orders, now without the finished one.
                mintPageSize = Integer.Parse(8)
                btnExecute_Click()
            End If
        End If

        ' On every path, the first panel ends yellow and the rest white.
        gbxOrderNo1.BackColor = Color.Yellow
        gbxOrderNo2.BackColor = Color.White
        gbxOrderNo3.BackColor = Color.White
        gbxOrderNo4.BackColor = Color.White
        gbxOrderNo5.BackColor = Color.White
        gbxOrderNo6.BackColor = Color.White
        gbxOrderNo7.BackColor = Color.White
        gbxOrderNo8.BackColor = Color.White

    End Sub

    Public Sub ExecuteSlaveQuery2(ByVal PrvStr As String)
        ds2 = New DataSet
        Try
            ' The connection, command and adapter fields are replaced, as in the other query
            ' methods.
            connection = New SqlClient.SqlConnection(CSModule.ConStr)
            command = New SqlClient.SqlCommand
            adapter = New SqlClient.SqlDataAdapter(command)
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text
            command.Parameters.AddWithValue("@FromDate", FromDate)
            command.Parameters.AddWithValue("@ToDate", ToDate)
            ' Fill opens and closes the connection itself.
            adapter.Fill(ds2, "Table")
            command.Dispose()
            connection.Dispose()

        Catch ex As Exception
            ' After a failure, ds2 still gets an empty table, so callers can read ds2.Tables(0)
            ' and see zero rows.
            If ds2.Tables.Count = 0 Then ds2.Tables.Add("Table")
        End Try
    End Sub

End Class
