Imports System.Data.SqlClient
Imports POSBuissnes

Partial Public Class frm_OrderSecreen1X
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the given SQL text and leaves its result in the ds3 field under the table name "Table",
    ''' so callers read ds3.Tables(0) afterwards. If anything in the try block throws, the catch
    ''' adds an empty "Table" instead. ds3.Tables(0) therefore still exists, and the callers'
    ''' Rows.Count &gt; 0 checks see zero rows rather than failing on a missing table.
    ''' </summary>
    Private Sub ExecuteSelectQuery(ByVal PrvStr As String)
        ' A fresh DataSet on every call keeps rows from an earlier query out of the result. The
        ' key1 branch of the KeyDown handler calls this twice in a row and relies on each call
        ' replacing ds3.
        Me.ds3 = New DataSet()
        Try
            connection = New SqlConnection(CSModule.ConStr)
            command = New SqlCommand
            ' The adapter shares the command. SqlDataAdapter.Fill opens the connection itself when
            ' it is closed and closes it again afterwards, so no explicit Open is needed here.
            adapter = New SqlDataAdapter(command)
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text
            ' Fill creates the "Table" table from the result columns, and a query that returns no
            ' rows still yields that table with zero rows.
            adapter.Fill(ds3, "Table")
            command.Dispose()
            connection.Dispose()
        Catch ex As Exception
            ' Reached only when the try block threw. Adding a table with no columns and no rows
            ' gives callers the same shape as an empty result.
            Me.ds3.Tables.Add("Table")
        End Try
    End Sub

    ''' <summary>
    ''' Checks gbxOrderNo1 to gbxOrderNo8 in ascending order and overwrites intgpCont at each
    ''' visible one. It therefore ends as the number of the highest-numbered visible group box, or 0
    ''' when none is visible. For example, with boxes 1, 2 and 5 visible the result is 5, whatever
    ''' the gaps.
    ''' </summary>
    Private Sub frmOrderSecreen_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim intgpCont As Integer
        intgpCont = 0

        If gbxOrderNo1.Visible Then
            intgpCont = 1
        End If

        If gbxOrderNo2.Visible Then
            intgpCont = 2
        End If

        If gbxOrderNo3.Visible Then
            intgpCont = 3
        End If


        If gbxOrderNo4.Visible Then
            intgpCont = 4
        End If


        If gbxOrderNo5.Visible Then
            intgpCont = 5
        End If


        If gbxOrderNo6.Visible Then
            intgpCont = 6
        End If


        If gbxOrderNo7.Visible Then
            intgpCont = 7
        End If


        If gbxOrderNo8.Visible Then
            intgpCont = 8
        End If
    End Sub


    ''' <summary>
    ''' Handles three configurable keys, parsed from KeyStr, Key1Str and Key2Str on every key press.
    ''' Key pages the selected order forward and, at its end, logs it and reloads. key1 pages
    ''' backward and, at the top, undoes the newest logged order. key2 only moves the yellow
    ''' highlight to another group box. The selected order is found by the yellow BackColor of a
    ''' GroupBox in TableLayoutPanel1, and Key and key1 both reset that highlight to gbxOrderNo1.
    ''' </summary>
    Public Sub frmOrderSecreen_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Key, key1, key2 As Keys
        Dim gpName As String
        Dim lblname As String
        Dim LblCustName As String

        ' Enum.TryParse leaves the variable at Keys.None when the string doesn't name a Keys
        ' member, so a setting that fails to parse matches only presses reported as Keys.None.
        [Enum].TryParse(KeyStr, Key)
        [Enum].TryParse(Key1Str, key1)
        [Enum].TryParse(Key2Str, key2)



        ' The branches are tested in the order Key, key1, key2, so if two settings parse to the
        ' same key, only the first of them ever runs.
        If e.KeyCode = Key Then
            ' IsNext is set True here and False in the key1 branch, recording the direction of the
            ' last paging key.
            IsNext = True
            'This is To see if Reach The End Of Rows In the Current Inv 
            'so Display the Next Inv 

            Dim NameStr As String
            Dim ctrs As IEnumerator
            Dim ctr As Control
            Dim LastRowIndex2 As Integer

            ' Only GroupBox children are examined. The first one found with a yellow BackColor
            ' decides the names, and Exit Do stops the walk there so a later yellow box can't
            ' override it.
            ctrs = TableLayoutPanel1.Controls.GetEnumerator
            Do While ctrs.MoveNext
                ctr = ctrs.Current
                If TypeOf ctr Is GroupBox Then
                    Dim gp As GroupBox
                    gp = CType(ctr, GroupBox)
                    If gp.BackColor = Color.Yellow Then
                        ' The names are built from the box's Tag minus one, with Tag 1 wrapping to
                        ' 8. For example, a yellow box with Tag 3 gives gbxOrderNo2, dgvOrderNo2,
                        ' LblOrderNo2 and LblCustName2. The grid and both labels are then looked
                        ' up by these names inside that group box.
                        Select Case gp.Tag
                            Case 1
                                gpName = "gbxOrderNo8"
                                NameStr = "dgvOrderNo8"
                                lblname = "LblOrderNo8"
                                LblCustName = "LblCustName8"
                            Case Else
                                ' In VB, arithmetic binds tighter than &, so CInt(gp.Tag) - 1 is
                                ' computed before it is appended to the name.
                                NameStr = "dgvOrderNo" & CInt(gp.Tag) - 1
                                gpName = "gbxOrderNo" & CInt(gp.Tag) - 1
                                lblname = "LblOrderNo" & CInt(gp.Tag) - 1
                                LblCustName = "LblCustName" & CInt(gp.Tag) - 1
                        End Select
                        Exit Do
                    End If
                End If
            Loop

            ' Pages forward only while rows remain below the view. DisplayedRowCount(False) counts
            ' fully visible rows, and the test requires that count to be below RowCount and the
            ' last fully visible row not to be the grid's last row. For example, with 20 rows and
            ' 8 visible, 8 < 20 and index 7 differs from 19, so the next page is fetched. Once the
            ' last row is in view, the Else branch runs.
            If CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).DisplayedRowCount(False) < CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).RowCount AndAlso CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).Rows(CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).DisplayedRowCount(False) - 1).Index <> CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).Rows(CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).RowCount - 1).Index Then
                ' MaxViewRow keeps the visible page size for the key1 branch, which uses it to
                ' decide how many leading rows to drop when paging back.
                MaxViewRow = CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).DisplayedRowCount(False)
                ' The RowIndex cell of the last fully visible row gives the cut-off. The query
                ' below returns only rows whose IndexRow is greater, so the next page starts right
                ' after what was on screen.
                LastRowIndex2 = CType(CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).Rows(CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).DisplayedRowCount(False) - 1).Cells("RowIndex").Value, Integer)
                ' A grid Tag of 0 selects an invoice in SlaveInv keyed by Inv_No. Any other Tag
                ' selects a table order in TempSlaveTable keyed by Table_No and Order_No. Both
                ' keys come from labels in the same group box.
                If CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).Tag = 0 Then
                    ' The description column is the product's P_EDesc followed by the text after
                    ' the first '-' in Ptoducts_Desc, or a single space when there is no '-'. For
                    ' example, 'X-Large' has length 7 and '-' at position 2, so RIGHT takes 5
                    ' characters and appends 'Large'. Only items whose subcategory's
                    ' Secondary_Printer is screen 1 are kept, and the result is read from ds2
                    ' below.
                    ExecuteSlaveQuery("SELECT     dbo.Products.P_EDesc  +  case charindex('-',SlaveInv.Ptoducts_Desc,1) when  0 then ' ' else (right(SlaveInv.Ptoducts_Desc,  len(SlaveInv.Ptoducts_Desc)-charindex('-',SlaveInv.Ptoducts_Desc,1))) end as 'Ptoducts_Desc', " &
                                        "dbo.SlaveInv.Qty, dbo.SlaveInv.IndexRow " &
                                        "FROM         dbo.SlaveInv INNER JOIN  " &
                                        "dbo.SubCategories ON dbo.SlaveInv.Sub_Cat_ID = dbo.SubCategories.Sub_Cat_ID INNER JOIN  dbo.Products ON dbo.SubCategories.Sub_Cat_ID = dbo.Products.P_SubCat_No " &
                                        "AND dbo.SlaveInv.Item_Barcode = dbo.Products.P_Barcode LEFT OUTER JOIN  dbo.Screens ON dbo.SubCategories.Secondary_Printer = dbo.Screens.ScreenNo  " &
                                        "WHERE (Screens.ScreenNo = 1) AND Inv_No = " & CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(lblname), Label).Tag & " AND IndexRow > " & LastRowIndex2 & " ORDER BY IndexRow ", False)
                Else
                    Dim LblCustNametxt As String
                    ' The table number comes from the customer label text. The first five
                    ' characters are dropped, so the text must be at least five characters long or
                    ' Substring throws. If the rest isn't numeric after trimming, five or six
                    ' trailing characters are cut, six when InterfaceLanguage is 1. The check runs
                    ' twice, so up to two such suffixes are removed, and every table-order path in
                    ' this handler repeats this extraction.
                    LblCustNametxt = CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(LblCustName), Label).Text
                    ' For example, after the prefix is dropped, "7" stays as it is. "7 abcde" with
                    ' InterfaceLanguage other than 1 loses five characters to become "7 ", which
                    ' is numeric once trimmed.
                    Dim txt As String = LblCustNametxt.Substring(5, LblCustNametxt.Length - 5)
                    If Not IsNumeric(txt.Trim) Then
                        If InterfaceLanguage = 1 Then
                            txt = txt.Substring(0, txt.Length - 6)
                        Else
                            txt = txt.Substring(0, txt.Length - 5)
                        End If
                    End If
                    If Not IsNumeric(txt.Trim) Then
                        If InterfaceLanguage = 1 Then
                            txt = txt.Substring(0, txt.Length - 6)
                        Else
                            txt = txt.Substring(0, txt.Length - 5)
                        End If
                    End If
                    ' Same query as the invoice case but against TempSlaveTable, filtered by the
                    ' extracted table number and by the order label's Tag as Order_No. Spaces left
                    ' in txt end up as plain whitespace in the SQL text.
                    ExecuteSlaveQuery(" SELECT   dbo.Products.P_EDesc  + case charindex('-',TempSlaveTable.Ptoducts_Desc,1) when  0 then ' ' else (right(TempSlaveTable.Ptoducts_Desc,  len(TempSlaveTable.Ptoducts_Desc)-charindex('-',TempSlaveTable.Ptoducts_Desc,1))) end as 'Ptoducts_Desc' , " &
                                      "  dbo.TempSlaveTable.Qty, dbo.TempSlaveTable.IndexRow  " &
                                      "FROM         dbo.TempSlaveTable INNER JOIN " &
                                      "dbo.SubCategories ON dbo.TempSlaveTable.Sub_Cat_ID = dbo.SubCategories.Sub_Cat_ID INNER JOIN   " &
                                      "dbo.Products ON dbo.SubCategories.Sub_Cat_ID = dbo.Products.P_SubCat_No AND dbo.TempSlaveTable.Item_Barcode = dbo.Products.P_Barcode LEFT OUTER JOIN  " &
                                      "dbo.Screens ON dbo.SubCategories.Secondary_Printer = dbo.Screens.ScreenNo  " &
                                      "WHERE (Screens.ScreenNo = 1) AND TempSlaveTable.Table_No = " & txt & " AND TempSlaveTable.Order_No = " & CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(lblname), Label).Tag & " AND IndexRow > " & LastRowIndex2 & " ORDER BY IndexRow ", False)
                End If

                ' When nothing follows the cut-off, the grid keeps its current rows. Otherwise,
                ' binding ds2's table replaces the grid contents with the next page.
                If ds2.Tables(0).Rows.Count > 0 Then

                    CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).DataSource = ds2.Tables(0)

                End If
            Else
                ' Runs when the grid already shows its last row. If ds's first table has rows, the
                ' current order is logged as done and the list is reloaded; if it is empty,
                ' nothing is written.
                If ds.Tables(0).Rows.Count > 0 Then

                    If CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).Tag = 0 Then
                        ' This ScreensTransactions row for screen 1, type 1, is what the key1
                        ' branch later reads back, newest TransactionDate first, to restore the
                        ' order. True is passed only with statements that use @NowDate. IsTable 0
                        ' and TableNo 0 mark an invoice.
                        ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES " &
                                               "(1,1,@NowDate," & CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(lblname), Label).Tag & ",0,0)", True)
                        ' Clearing ReturnToOrderScreen1 on the invoice is the step the key1 branch
                        ' reverses by setting it back to 1.
                        ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen1 = 0 WHERE (Invoice_No = " & CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(lblname), Label).Tag & ")", False)

                    Else
                        Dim LblCustNametxt As String
                        LblCustNametxt = CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(LblCustName), Label).Text

                        Dim txt As String = LblCustNametxt.Substring(5, LblCustNametxt.Length - 5)
                        If Not IsNumeric(txt.Trim) Then
                            If InterfaceLanguage = 1 Then
                                txt = txt.Substring(0, txt.Length - 6)
                            Else
                                txt = txt.Substring(0, txt.Length - 5)
                            End If
                        End If

                        If Not IsNumeric(txt.Trim) Then
                            If InterfaceLanguage = 1 Then
                                txt = txt.Substring(0, txt.Length - 6)
                            Else
                                txt = txt.Substring(0, txt.Length - 5)
                            End If
                        End If

                        ' For a table order, IsTable 1 and the extracted table number are logged,
                        ' and the flag is cleared on the matching TempSlaveTable rows instead of
                        ' MasterInvoice.
                        ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES " &
                                               "(1,1,@NowDate," & CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(lblname), Label).Tag & ",1," & txt & ")", True)
                        ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen1 = 0 WHERE (order_no = " & CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(lblname), Label).Tag & " AND Table_No = " & txt & ")", False)

                    End If

                    ' Integer.Parse(8) turns the 8 into the string "8" and parses it back, so the
                    ' page size is 8 before btnExecute_Click reloads the orders.
                    mintPageSize = Integer.Parse(8)
                    btnExecute_Click()
                End If
            End If
            ' After the Key action, the highlight returns to gbxOrderNo1 whichever box was
            ' selected.
            gbxOrderNo1.BackColor = Color.Yellow
            gbxOrderNo2.BackColor = Color.White
            gbxOrderNo3.BackColor = Color.White
            gbxOrderNo4.BackColor = Color.White
            gbxOrderNo5.BackColor = Color.White
            gbxOrderNo6.BackColor = Color.White
            gbxOrderNo7.BackColor = Color.White
            gbxOrderNo8.BackColor = Color.White

        ElseIf e.KeyCode = key1 Then
            ' Backward paging, using the same yellow-box lookup as the Key branch to name the grid
            ' and labels.
            IsNext = False
            'This is TO Chect if Reach To The Top to loop to the last Inv Number
            Dim NameStr As String
            Dim ctrs As IEnumerator
            Dim ctr As Control
            ctrs = TableLayoutPanel1.Controls.GetEnumerator
            Do While ctrs.MoveNext
                ctr = ctrs.Current
                If TypeOf ctr Is GroupBox Then
                    Dim gp As GroupBox
                    gp = CType(ctr, GroupBox)
                    If gp.BackColor = Color.Yellow Then
                        Select Case gp.Tag
                            Case 1
                                gpName = "gbxOrderNo8"
                                NameStr = "dgvOrderNo8"
                                lblname = "LblOrderNo8"
                                LblCustName = "LblCustName8"
                            Case Else
                                NameStr = "dgvOrderNo" & CInt(gp.Tag) - 1
                                gpName = "gbxOrderNo" & CInt(gp.Tag) - 1
                                lblname = "LblOrderNo" & CInt(gp.Tag) - 1
                                LblCustName = "LblCustName" & CInt(gp.Tag) - 1
                        End Select
                        Exit Do
                    End If
                End If
            Loop
            ' With rows in ds, MaxAllRow is set to the total count of this order's items routed to
            ' screen 1. ReturnSlaveDetails counts them from SlaveInv or TempSlaveTable, depending
            ' on the grid Tag.
            If ds.Tables(0).Rows.Count > 0 Then
                If CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).Tag = 0 Then
                    MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM SlaveInv INNER JOIN " &
                                      "SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN " &
                                      "Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo " &
                                      "WHERE (Screens.ScreenNo = 1) AND Inv_No = " & CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(lblname), Label).Tag)
                Else
                    Dim LblCustNametxt As String
                    LblCustNametxt = CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(LblCustName), Label).Text

                    Dim txt As String = LblCustNametxt.Substring(5, LblCustNametxt.Length - 5)
                    If Not IsNumeric(txt.Trim) Then
                        If InterfaceLanguage = 1 Then
                            txt = txt.Substring(0, txt.Length - 6)
                        Else
                            txt = txt.Substring(0, txt.Length - 5)
                        End If
                    End If
                    If Not IsNumeric(txt.Trim) Then
                        If InterfaceLanguage = 1 Then
                            txt = txt.Substring(0, txt.Length - 6)
                        Else
                            txt = txt.Substring(0, txt.Length - 5)
                        End If
                    End If

                    MaxAllRow = ReturnSlaveDetails("SELECT COUNT(*) FROM TempSlaveTable INNER JOIN " &
                                                   "SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN " &
                                                   "Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo " &
                                                   "WHERE (Screens.ScreenNo = 1) AND order_no = " & CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(lblname), Label).Tag &
                                                   " AND Table_No = " & txt)

                End If


                ' If the grid holds some rows but not all of them, the view steps back one page.
                ' Otherwise the order is at its top or empty, and the newest logged order is
                ' restored instead. VB And evaluates both sides here.
                If Not CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).RowCount = MaxAllRow And CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).RowCount <> 0 Then
                    If CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).Tag = 0 Then
                        ' Reloads every row of the order, with no IndexRow cut-off, ordered by
                        ' Sub_Cat_ID. The leading rows are trimmed below to form the previous
                        ' page.
                        ExecuteSlaveQuery("SELECT     dbo.Products.P_EDesc  +  case charindex('-',SlaveInv.Ptoducts_Desc,1) when  0 then ' ' else (right(SlaveInv.Ptoducts_Desc,  len(SlaveInv.Ptoducts_Desc)-charindex('-',SlaveInv.Ptoducts_Desc,1))) end as 'Ptoducts_Desc', " &
                                          "dbo.SlaveInv.Qty, dbo.SlaveInv.IndexRow " &
                                          "FROM         dbo.SlaveInv INNER JOIN  " &
                                          "dbo.SubCategories ON dbo.SlaveInv.Sub_Cat_ID = dbo.SubCategories.Sub_Cat_ID INNER JOIN  dbo.Products ON dbo.SubCategories.Sub_Cat_ID = dbo.Products.P_SubCat_No " &
                                          "AND dbo.SlaveInv.Item_Barcode = dbo.Products.P_Barcode LEFT OUTER JOIN  dbo.Screens ON dbo.SubCategories.Secondary_Printer = dbo.Screens.ScreenNo  " &
                                          "WHERE (Screens.ScreenNo = 1) AND Inv_No = " & CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(lblname), Label).Tag & " ORDER BY SubCategories.Sub_Cat_ID ", False)
                    Else

                        Dim LblCustNametxt As String
                        LblCustNametxt = CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(LblCustName), Label).Text

                        Dim txt As String = LblCustNametxt.Substring(5, LblCustNametxt.Length - 5)
                        If Not IsNumeric(txt.Trim) Then
                            If InterfaceLanguage = 1 Then
                                txt = txt.Substring(0, txt.Length - 6)
                            Else
                                txt = txt.Substring(0, txt.Length - 5)
                            End If
                        End If
                        If Not IsNumeric(txt.Trim) Then
                            If InterfaceLanguage = 1 Then
                                txt = txt.Substring(0, txt.Length - 6)
                            Else
                                txt = txt.Substring(0, txt.Length - 5)
                            End If
                        End If

                        ExecuteSlaveQuery("SELECT   dbo.Products.P_EDesc  + case charindex('-',TempSlaveTable.Ptoducts_Desc,1) when  0 then ' ' else (right(TempSlaveTable.Ptoducts_Desc,  len(TempSlaveTable.Ptoducts_Desc)-charindex('-',TempSlaveTable.Ptoducts_Desc,1))) end as 'Ptoducts_Desc' , " &
                                          "  dbo.TempSlaveTable.Qty, dbo.TempSlaveTable.IndexRow  " &
                                          "FROM         dbo.TempSlaveTable INNER JOIN " &
                                          "dbo.SubCategories ON dbo.TempSlaveTable.Sub_Cat_ID = dbo.SubCategories.Sub_Cat_ID INNER JOIN   " &
                                          "dbo.Products ON dbo.SubCategories.Sub_Cat_ID = dbo.Products.P_SubCat_No AND dbo.TempSlaveTable.Item_Barcode = dbo.Products.P_Barcode LEFT OUTER JOIN  " &
                                          "dbo.Screens ON dbo.SubCategories.Secondary_Printer = dbo.Screens.ScreenNo  " &
                                          "WHERE (Screens.ScreenNo = 1) AND TempSlaveTable.Table_No = " & txt & " AND TempSlaveTable.Order_No = " & CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(lblname), Label).Tag & "  ORDER BY SubCategories.Sub_Cat_ID ", False)
                    End If

                    ' Deleting total minus MaxViewRow minus the current RowCount rows from the
                    ' front leaves the previous page followed by the rest. For example, with 20
                    ' rows in total, MaxViewRow 8 and 4 rows shown, 20 - 8 - 4 = 8, so the first 8
                    ' rows go and the grid starts at the ninth. When the difference is zero or
                    ' negative, nothing is removed.
                    If ds2.Tables(0).Rows.Count > 0 Then
                        If (ds2.Tables(0).Rows.Count - MaxViewRow - CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).RowCount) > 0 Then
                            ' Rows loaded by Fill are Unchanged, so Delete only marks them Deleted
                            ' and leaves them in the collection. Indexes v therefore stay valid
                            ' while deleting in ascending order, and the default view bound to the
                            ' grid hides the marked rows.
                            For v As Integer = 0 To ds2.Tables(0).Rows.Count - MaxViewRow - CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).RowCount - 1
                                ds2.Tables(0).Rows(v).Delete()
                            Next v
                        End If
                        CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).DataSource = ds2.Tables(0)
                    Else
                        ' If the reload returned nothing, the list is rebuilt and MaxAllRow takes
                        ' the new grid's row count.
                        mintPageSize = Integer.Parse(8)
                        btnExecute_Click()
                        MaxAllRow = CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).RowCount
                    End If
                Else
                    ' The newest ScreensTransactions row for screen 1 is read into ds3 and undone.
                    ' The log row is deleted, and ReturnToOrderScreen1 is set back to 1 on
                    ' MasterInvoice when IsTable is false, or on the matching TempSlaveTable rows
                    ' when it is true. This reverses what the Key branch wrote, before
                    ' btnExecute_Click reloads with page size 8.
                    mintPageSize = Integer.Parse(8)
                    ExecuteSelectQuery("SELECT Top(1) * FROM ScreensTransactions WHERE ScreenNo = 1 ORDER BY TransactionDate DESC")

                    If ds3.Tables(0).Rows.Count > 0 Then
                        ' IsTable is read through its string form, so CBool needs a string it can
                        ' parse, such as "True" or "False" from a bit column.
                        If CBool(ds3.Tables(0).Rows(0).Item("IsTable").ToString) = False Then
                            ' The invoice delete matches IsTable = 0 and the invoice number, while
                            ' the table-order delete below matches TableNo instead.
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 1 AND IsTable = 0 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString, False)
                            ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen1 = 1 WHERE (Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString() & ")", False)
                        Else
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 1 AND TableNo = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & " AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString, False)
                            ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen1 = 1 WHERE (order_no = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString() & " AND Table_No = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & ")", False)
                        End If
                    End If

                    btnExecute_Click()
                    ' MaxAllRow takes the row count of the grid after the reload, so the next key1
                    ' press compares against the rebuilt view.
                    MaxAllRow = CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).RowCount
                End If
            Else
                ' No rows in ds: the same undo of the newest logged order is attempted.
                mintPageSize = Integer.Parse(8)
                ExecuteSelectQuery("SELECT Top(1) * FROM ScreensTransactions WHERE ScreenNo = 1 ORDER BY TransactionDate DESC")

                If ds3.Tables(0).Rows.Count > 0 Then
                    If CBool(ds3.Tables(0).Rows(0).Item("IsTable").ToString) = False Then
                        ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 1 AND IsTable = 0 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString, False)
                        ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen1 = 1 WHERE (Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString() & ")", False)
                    Else
                        ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 1 AND TableNo = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & " AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString, False)
                        ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen1 = 1 WHERE (order_no = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString() & " AND Table_No = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & ")", False)
                    End If
                    btnExecute_Click()
                    MaxAllRow = CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).RowCount
                Else

                    ' If the first lookup found no log row, the same lookup runs once more, and a
                    ' row found then is undone the same way. The reload and the MaxAllRow update
                    ' follow either way.
                    ExecuteSelectQuery("SELECT Top(1) * FROM ScreensTransactions WHERE ScreenNo = 1 ORDER BY TransactionDate DESC")

                    If ds3.Tables(0).Rows.Count > 0 Then
                        If CBool(ds3.Tables(0).Rows(0).Item("IsTable").ToString) = False Then
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 1 AND IsTable = 0 AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString, False)
                            ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen1 = 1 WHERE (Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString() & ")", False)
                        Else
                            ExecuteUpdateQuery("DELETE ScreensTransactions WHERE ScreenNo = 1 AND TableNo = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & " AND Invoice_No = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString, False)
                            ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen1 = 1 WHERE (order_no = " & ds3.Tables(0).Rows(0).Item("Invoice_No").ToString() & " AND Table_No = " & ds3.Tables(0).Rows(0).Item("TableNo").ToString & ")", False)
                        End If
                    End If
                    btnExecute_Click()
                    MaxAllRow = CType(TableLayoutPanel1.Controls.Item(gpName).Controls.Item(NameStr), DataGridView).RowCount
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
        ElseIf e.KeyCode = key2 Then
            ' Moves the highlight without touching the database. All eight boxes are set white,
            ' then "gbxOrderNo" + the yellow box's Tag is highlighted if it is visible, otherwise
            ' gbxOrderNo1. For example, a yellow box with Tag 4 hands the highlight to gbxOrderNo4
            ' when that box is shown.
            Dim ctrs As IEnumerator
            Dim ctr As Control

            ctrs = TableLayoutPanel1.Controls.GetEnumerator
            Do While ctrs.MoveNext
                ctr = ctrs.Current
                If TypeOf ctr Is GroupBox Then
                    Dim gp As GroupBox
                    gp = CType(ctr, GroupBox)
                    If gp.BackColor = Color.Yellow Then
                        gbxOrderNo1.BackColor = Color.White
                        gbxOrderNo2.BackColor = Color.White
                        gbxOrderNo3.BackColor = Color.White
                        gbxOrderNo4.BackColor = Color.White
                        gbxOrderNo5.BackColor = Color.White
                        gbxOrderNo6.BackColor = Color.White
                        gbxOrderNo7.BackColor = Color.White
                        gbxOrderNo8.BackColor = Color.White
                        Dim nexctrl As String
                        nexctrl = "gbxOrderNo" + gp.Tag
                        If TableLayoutPanel1.Controls.Item(nexctrl).Visible = True Then
                            TableLayoutPanel1.Controls.Item(nexctrl).BackColor = Color.Yellow
                            ' Exit Do is needed because all boxes were just whitened and one made
                            ' yellow. Continuing the walk could meet that box later in the
                            ' collection and advance the highlight again.
                            Exit Do
                        Else
                            gbxOrderNo1.BackColor = Color.Yellow
                            Exit Do
                        End If

                    End If
                End If
            Loop
        End If
    End Sub

End Class
