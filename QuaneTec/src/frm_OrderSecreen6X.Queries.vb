' Builds the order display for screen 6 from the database. ExecuteQuery loads a page of orders for
' the FromDate–ToDate range into ds. btnExecute_Click then calls ExecuteSlaveQuery once per order
' to load that order's screen‑6 items into ds2, and fills up to eight group boxes with a grid,
' labels and a picture. The query helpers share the connection, command and adapter fields and
' replace them on every call, so results must be read from ds, ds2 or ds3 before the same helper
' runs again. On closing, the number of the highest visible box is saved to Screens.DisplayOrderNo
' for screen 6.
Imports POSBuissnes
Imports System.Data.SqlClient

' The start and the query helpers of order screen 6, as order screens 4 and 5 hold them.
Partial Public Class frm_OrderSecreen6X

    ''' <summary>
    ''' The constructor must create objShared before reading the program settings, because
    ''' stSettings supplies the HoldSymbol that btnExecute_Click puts in front of held and type‑5
    ''' orders.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Eight matches the eight group boxes gbxOrderNo1 to gbxOrderNo8. The TOP(mintPageSize) in
        ' the page queries therefore never returns more orders than there are boxes to show them.
        mintPageSize = 8
        IsNext = True
        objShared = New A_SharedClass
        'Get Program Settings
        stSettings = objShared.Get_stSettingProgram()
    End Sub
    ''' <summary>
    ''' Lists invoice numbers newest first, sorted by Sell_Time DESC, from the with‑tables or
    ''' without‑tables function, chosen by WithTable = 1. The result is left in ds.
    ''' </summary>
    Public Sub btnFirstTimeExecute_Click()

        Dim Pageing As Integer = 0
        If WithTable = 1 Then
            ExecuteQuery("SELECT Invoice_No FROM GetScreenOrder6WithTables (0,@FromDate ,@ToDate) ORDER BY Sell_Time DESC", True)
        Else
            ExecuteQuery("SELECT Invoice_No FROM GetScreenOrder6WithOutTables (0,@FromDate ,@ToDate) ORDER BY Sell_Time DESC", True)
        End If


        If ds.Tables(0).Rows.Count > 0 Then
        End If


    End Sub
    ''' <summary>
    ''' Refreshes the whole display. Every box is hidden first, so a box filled by an earlier
    ''' refresh does not stay on screen when fewer orders come back this time.
    ''' </summary>
    Public Sub btnExecute_Click()
        ' Counts the orders met so far that have no screen‑6 items. The box number is i + 1 -
        ' NotExistsQty, so later orders move up to fill the gaps. For example, if order 0 has
        ' items it goes to box 1; if order 1 has none, the count becomes 1; order 2 then goes to
        ' box 2 + 1 - 1 = 2.
        Dim NotExistsQty As Integer = 0
        gbxOrderNo1.Visible = False
        gbxOrderNo2.Visible = False
        gbxOrderNo3.Visible = False
        gbxOrderNo4.Visible = False
        gbxOrderNo5.Visible = False
        gbxOrderNo6.Visible = False
        gbxOrderNo7.Visible = False
        gbxOrderNo8.Visible = False
        If (IsNext) Then
            If WithTable = 1 Then
                ' The page size is joined into the SQL text as a number, while the dates go in as
                ' the @FromDate and @ToDate parameters because WithParameter is True. Orders come
                ' oldest Sell_Time first, and only rows with ReturnToOrderScreen6 = 1 are
                ' included.
                ExecuteQuery("SELECT TOP(" & mintPageSize & ") * FROM GetScreenOrder6WithTables (" & 0 & ",@FromDate ,@ToDate) WHERE ReturnToOrderScreen6 = 1 ORDER BY Sell_Time", True)
            Else
                ExecuteQuery("SELECT TOP(" & mintPageSize & ") * FROM GetScreenOrder6WithOutTables (" & 0 & ",@FromDate ,@ToDate) WHERE ReturnToOrderScreen6 = 1 ORDER BY Sell_Time", True)
            End If

        Else
            If WithTable = 1 Then
                ExecuteQuery("SELECT TOP(" & mintPageSize & ") * FROM GetScreenOrder6WithTables (" & 0 & ",@FromDate ,@ToDate) WHERE ReturnToOrderScreen6 = 1 ORDER BY Sell_Time", True)
            Else
                ExecuteQuery("SELECT TOP(" & mintPageSize & ") * FROM GetScreenOrder6WithOutTables (" & 0 & ",@FromDate ,@ToDate) WHERE ReturnToOrderScreen6 = 1 ORDER BY Sell_Time", True)
            End If

        End If

        If ds.Tables(0).Rows.Count > 0 Then
            For i = 0 To ds.Tables(0).Rows.Count - 1
                ' Each order is handled in its own Try, so an exception while filling one box is
                ' ignored and the loop goes on with the next order.
                Try
                    'if there is rows in slave
                    If ds.Tables(0).Rows(i)(4).ToString() = "0" Then
                        ' The WHERE on Screens.ScreenNo drops the rows the outer join leaves
                        ' unmatched. Only items whose subcategory's Secondary_Printer is screen 6
                        ' are listed.
                        ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 6) AND Inv_No = @InvNo ORDER BY SubCategories.Sub_Cat_ID ", False, ds.Tables(0).Rows(i)(0))
                    Else    'if there is rows in Temp Slave
                        ' Column 4 not equal to "0" sends the item lookup to TempSlaveTable. That
                        ' table needs both the order number (column 0) and the table number
                        ' (column 5). These columns are read by position, so they depend on the
                        ' column order the screen function returns.
                        ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 6) AND TempSlaveTable.Order_No = @InvNo AND TempSlaveTable.Table_No = @TableNo ORDER BY SubCategories.Sub_Cat_ID ", False, ds.Tables(0).Rows(i)(0), ds.Tables(0).Rows(i)(5))
                    End If


                    ' When an order has no items routed to screen 6, no box is used for it and
                    ' NotExistsQty goes up instead.
                    If ds2.Tables(0).Rows.Count > 0 Then


                        ' Breaks descriptions into lines so they wrap inside the grid cells. For
                        ' example, "Burger_Cheese" becomes "Burger" and "Cheese" on two lines, and
                        ' every "-" becomes a space followed by a line break.
                        For s = 0 To ds2.Tables(0).Rows.Count - 1
                            ds2.Tables(0).Rows(s).Item("Ptoducts_Desc") = ds2.Tables(0).Rows(s).Item("Ptoducts_Desc").replace("_", vbNewLine)
                            ds2.Tables(0).Rows(s).Item("Ptoducts_Desc") = ds2.Tables(0).Rows(s).Item("Ptoducts_Desc").replace("-", " " & vbNewLine)
                        Next

                        ' The control names are built from the box number and looked up by name,
                        ' first in TableLayoutPanel1 and then inside the group box. Renaming any
                        ' of these designer controls makes the lookup fail.
                        Dim GroupBox = "gbxOrderNo" & (i + 1 - NotExistsQty)
                        Dim lblOrderNo = "LblOrderNo" & (i + 1 - NotExistsQty)
                        Dim dgvOrderNo = "dgvOrderNo" & (i + 1 - NotExistsQty)
                        Dim PictureBox = "PictureBox" & (i + 1 - NotExistsQty)
                        Dim lblTimer = "lblTimer" & (i + 1 - NotExistsQty)
                        Dim LblCustName = "LblCustName" & (i + 1 - NotExistsQty)
                        Dim CustName = ""

                        ' Order_Type_No chooses the picture, the colours and the name text. Any
                        ' other value matches no Case, so the box keeps the picture, colours and
                        ' order‑number label from its last use, and CustName stays empty.
                        Select Case ds.Tables(0).Rows(i).Item("Order_Type_No").ToString
                            Case "1"   'Take Away
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(PictureBox), PictureBox).BackgroundImage = My.Resources.TW
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo), Label).BackColor = Color.LightBlue
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(LblCustName), Label).BackColor = Color.LightBlue
                                CustName = ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " "
                                ' Values above 100 have their ten-thousands prefix removed. For
                                ' example, 20037 Mod 10000 = 37, so 37 is shown. Values of 100 or
                                ' less are shown as stored.
                                Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo).Text = IIf(Val(ds.Tables(0).Rows(i)(5).ToString) > 100, Val(ds.Tables(0).Rows(i)(5).ToString) Mod 10000, ds.Tables(0).Rows(i)(5).ToString)
                                ' The label's Text is the number shown to staff, while its Tag
                                ' keeps the invoice number from column 0.
                                Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo).Tag = ds.Tables(0).Rows(i)(0).ToString
                            ' Type 3 with column 4 equal to "0" is shown like the other types.
                            ' Otherwise the order‑number label is cleared and the name line starts
                            ' with HoldSymbol, followed by the customer name (or column 5 when the
                            ' name is empty) and a word chosen by StatusType 2 or 3.
                            Case "3"   'Take Away
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(PictureBox), PictureBox).BackgroundImage = My.Resources.TA
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo), Label).BackColor = Color.LightPink
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(LblCustName), Label).BackColor = Color.LightPink
                                If ds.Tables(0).Rows(i)(4).ToString = "0" Then
                                    CustName = ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " "
                                    Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo).Text = IIf(Val(ds.Tables(0).Rows(i)(5).ToString) > 100, Val(ds.Tables(0).Rows(i)(5).ToString) Mod 10000, ds.Tables(0).Rows(i)(5).ToString)
                                    Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo).Tag = ds.Tables(0).Rows(i)(0).ToString
                                Else
                                    ' StatusType's string is compared with a number, so it is
                                    ' converted to a number for the test.
                                    If ds.Tables(0).Rows(i).Item("StatusType").ToString = 2 Then
                                        If ds.Tables(0).Rows(i).Item("Cust_Name").ToString = "" Then
                                            CustName = stSettings.HoldSymbol & " " & ds.Tables(0).Rows(i)(5).ToString & " اضافة"
                                        Else
                                            CustName = stSettings.HoldSymbol & " " & ds.Tables(0).Rows(i).Item("Cust_Name").ToString & "" & " اضافة"
                                        End If
                                    ElseIf ds.Tables(0).Rows(i).Item("StatusType").ToString = 3 Then
                                        If ds.Tables(0).Rows(i).Item("Cust_Name").ToString = "" Then
                                            CustName = stSettings.HoldSymbol & " " & ds.Tables(0).Rows(i)(5).ToString & " الغاء"
                                        Else
                                            CustName = stSettings.HoldSymbol & " " & ds.Tables(0).Rows(i).Item("Cust_Name").ToString & "" & " الغاء"
                                        End If
                                    Else
                                        If ds.Tables(0).Rows(i).Item("Cust_Name").ToString = "" Then
                                            CustName = stSettings.HoldSymbol & " " & ds.Tables(0).Rows(i)(5).ToString & " "
                                        Else
                                            CustName = stSettings.HoldSymbol & " " & ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " "
                                        End If
                                    End If
                                    ' A held type‑3 order shows no order number; its identity
                                    ' stays only in the Tag and in the name line.
                                    Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo).Text = ""
                                    Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo).Tag = ds.Tables(0).Rows(i)(0).ToString
                                End If
                            Case "2"   'Dine In
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(PictureBox), PictureBox).BackgroundImage = My.Resources.DE
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo), Label).BackColor = Color.LimeGreen
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(LblCustName), Label).BackColor = Color.LimeGreen
                                CustName = ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " "
                                Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo).Text = IIf(Val(ds.Tables(0).Rows(i)(5).ToString) > 100, Val(ds.Tables(0).Rows(i)(5).ToString) Mod 10000, ds.Tables(0).Rows(i)(5).ToString)
                                Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo).Tag = ds.Tables(0).Rows(i)(0).ToString
                            Case "4"   'Time Attendance
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(PictureBox), PictureBox).BackgroundImage = My.Resources.Time_attendance
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo), Label).BackColor = Color.Orange
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(LblCustName), Label).BackColor = Color.Orange
                                CustName = ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " "
                                Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo).Text = IIf(Val(ds.Tables(0).Rows(i)(5).ToString) > 100, Val(ds.Tables(0).Rows(i)(5).ToString) Mod 10000, ds.Tables(0).Rows(i)(5).ToString)
                                Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo).Tag = ds.Tables(0).Rows(i)(0).ToString
                            Case "5"   'Take Away
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(PictureBox), PictureBox).BackgroundImage = My.Resources.TW
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo), Label).BackColor = Color.LightBlue
                                CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(LblCustName), Label).BackColor = Color.LightBlue
                                ' Type 5 differs from type 1 only in its name line, which starts
                                ' with HoldSymbol and " * ".
                                CustName = stSettings.HoldSymbol & " * " & ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " "
                                Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo).Text = IIf(Val(ds.Tables(0).Rows(i)(5).ToString) > 100, Val(ds.Tables(0).Rows(i)(5).ToString) Mod 10000, ds.Tables(0).Rows(i)(5).ToString)
                                Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblOrderNo).Tag = ds.Tables(0).Rows(i)(0).ToString
                        End Select

                        ' The label shows the sale time in 12‑hour form with AM/PM, and its Tag
                        ' keeps the sale date as dd/MM/yyyy.
                        Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblTimer).Text = CDate(ds.Tables(0).Rows(i).Item("Sell_Time").ToString).ToString("hh:mm:ss tt")
                        Me.TableLayoutPanel1.Controls(GroupBox).Controls(lblTimer).Tag = CDate(ds.Tables(0).Rows(i).Item("Sell_Time").ToString).ToString("dd/MM/yyyy")
                        Me.TableLayoutPanel1.Controls(GroupBox).Controls(LblCustName).Text = CustName
                        ' The value 1 is converted to True, so the box is shown only after all its
                        ' labels are set.
                        Me.TableLayoutPanel1.Controls(GroupBox).Visible = 1

                        ' The grid sizes its columns and rows to all cells and wraps text, so the
                        ' multi‑line descriptions made above are shown in full.
                        CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(dgvOrderNo), DataGridView).AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(dgvOrderNo), DataGridView).AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                        CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(dgvOrderNo), DataGridView).DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        ' The grid is bound to this ds2's table. Each ExecuteSlaveQuery call
                        ' assigns a new DataSet, so every grid keeps its own order's items.
                        CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(dgvOrderNo), DataGridView).DataSource = ds2.Tables(0)
                        'Check existing Qty for red lines for cancel
                        If ds.Tables(0).Rows(i)(4).ToString = "0" Then
                            ' The Tag records which table the items came from: 0 for SlaveInv and
                            ' 1 for TempSlaveTable.
                            CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(dgvOrderNo), DataGridView).Tag = 0 'table slaveinv
                        Else
                            CType(Me.TableLayoutPanel1.Controls(GroupBox).Controls(dgvOrderNo), DataGridView).Tag = 1  ' table temp slaveinv
                        End If
                    Else
                        'there is no slave for this invoice
                        NotExistsQty += 1
                    End If
                Catch ex As Exception
                End Try

            Next

        End If
    End Sub
    ''' <summary>
    ''' Fills ds, the order list read by both click handlers.
    ''' </summary>
    Private Sub ExecuteQuery(ByVal PrvStr As String, ByVal WithParameter As Boolean)
        ' A new DataSet is made on each call, so on any exception ds is left as an empty DataSet
        ' with no tables.
        ds = New DataSet 'For Dependency only 
        Try
            ' Create the connection.
            connection = New SqlConnection(POSBuissnes.CSModule.ConStr)
            command = New SqlCommand
            adapter = New SqlDataAdapter(command)
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text

            If WithParameter Then

                ' AddWithValue takes the SQL type from the values of FromDate and ToDate.
                command.Parameters.AddWithValue("@FromDate", FromDate)
                command.Parameters.AddWithValue("@ToDate", ToDate)
            End If


            ' Fill opens the closed connection itself and closes it again when done. The single
            ' result table is then read as Tables(0).
            adapter.Fill(ds, "Table")
            command.Dispose()      'command is disposable 
            connection.Dispose()   'when task finished    
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ExecuteSlaveQuery(ByVal PrvStr As String, ByVal WithParameter As Boolean, Optional ByVal InvNo As Object = Nothing, Optional ByVal TableNo As Object = Nothing)
        ds2 = New DataSet 'For Dependency only 
        Try
            ' Create the connection.
            connection = New SqlConnection(POSBuissnes.CSModule.ConStr)
            command = New SqlCommand
            adapter = New SqlDataAdapter(command)
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text

            If WithParameter Then
                command.Parameters.AddWithValue("@FromDate", FromDate)
                command.Parameters.AddWithValue("@ToDate", ToDate)
            End If
            If InvNo IsNot Nothing Then command.Parameters.AddWithValue("@InvNo", InvNo)
            If TableNo IsNot Nothing Then command.Parameters.AddWithValue("@TableNo", TableNo)


            adapter.Fill(ds2, "Table")
            command.Dispose()      'command is disposable 
            connection.Dispose()   'when task finished 
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row as an Integer, or 0 when any exception is raised.
    ''' </summary>
    Private Function ReturnSlaveDetails(ByVal PrvStr As String) As Integer
        Dim value As Integer = 0
        Try
            connection = New SqlConnection(POSBuissnes.CSModule.ConStr)
            command = New SqlCommand

            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text
            ' ExecuteScalar needs an open connection, unlike Fill, so the connection is opened
            ' here.
            connection.Open()
            value = command.ExecuteScalar
            command.Dispose()
            connection.Dispose()
        Catch ex As Exception
            value = 0
        Finally
            ' Closes the connection when an exception came after Open and before Dispose; after a
            ' normal Dispose the state is already Closed.
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try
        Return value
    End Function
    'To be used for delete and Update
    Private Function ExecuteUpdateQuery(ByVal PrvStr As String, ByVal WithDate As Boolean) As Integer
        ' Runs a statement that returns no rows, and opens and closes the connection itself.
        Try
            ' Create the connection.
            connection = New SqlConnection(POSBuissnes.CSModule.ConStr)
            command = New SqlCommand

            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text

            ' When WithDate is True, the statement can use the current local time as the NowDate
            ' parameter.
            If WithDate Then command.Parameters.AddWithValue("NowDate", Date.Now)

            connection.Open()
            command.ExecuteNonQuery()
            command.Dispose()            'command is disposable 
            connection.Dispose()         'when task finished
        Catch ex As Exception
        Finally
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Fills ds3. No parameters are added, so PrvStr must be complete SQL text.
    ''' </summary>
    Private Sub ExecuteSelectQuery(ByVal PrvStr As String)
        ds3 = New DataSet 'For Dependency only 
        Try
            ' Create the connection.
            connection = New SqlConnection(POSBuissnes.CSModule.ConStr)
            command = New SqlCommand
            adapter = New SqlDataAdapter(command)

            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text


            adapter.Fill(ds3, "Table")
            command.Dispose()      'command is disposable 
            connection.Dispose()   'when task finished    
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The checks run from box 1 to box 8 and the last visible box wins, so OrderNo ends as the
    ''' highest visible box number, or 0 when none is shown. For example, with boxes 1 to 3 visible
    ''' it saves 3.
    ''' </summary>
    Private Sub frmOrderSecreen_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Dim OrderNo = 0
        If gbxOrderNo1.Visible = True Then
            OrderNo = 1
        End If
        If gbxOrderNo2.Visible = True Then
            OrderNo = 2
        End If
        If gbxOrderNo3.Visible = True Then
            OrderNo = 3
        End If
        If gbxOrderNo4.Visible = True Then
            OrderNo = 4
        End If
        If gbxOrderNo5.Visible = True Then
            OrderNo = 5
        End If
        If gbxOrderNo6.Visible = True Then
            OrderNo = 6
        End If
        If gbxOrderNo7.Visible = True Then
            OrderNo = 7
        End If
        If gbxOrderNo8.Visible = True Then
            OrderNo = 8
        End If

        ' The 0 is converted to False, so no NowDate parameter is added.
        ExecuteUpdateQuery("UPDATE Screens SET DisplayOrderNo = " & OrderNo & " WHERE ScreenNo = 6", 0)
    End Sub
End Class
