' Shows up to eight orders in numbered panels, using data from SQL Server. A refresh first hides
' every panel. It then loads orders from a table-valued function chosen by WithTable and filtered
' by the FromDate and ToDate parameters. For each order it loads that order's item lines for
' screen 4 into a second DataSet and fills the next free panel's image, colours, labels, timer and
' grid. All query helpers share the command, connection and adapter fields, and each one replaces
' its DataSet before querying, so data must be read before the next query of the same kind runs.
Imports System.Data.SqlClient
Imports POSBuissnes
Partial Public Class frm_OrderSecreen4X
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query helper below overwrites this field with a new SqlCommand, so it only refers to
    ''' the most recent query.
    ''' </summary>
    Dim command As New SqlClient.SqlCommand
    ''' <summary>
    ''' Value concatenated into the TOP clause. It should not exceed the eight gbxOrderNo panels
    ''' hidden in btnExecute_Click, because each displayed order takes the next numbered panel.
    ''' </summary>
    Dim mintPageSize As Integer = 8
    Dim MaxViewRow As Integer = 0
    Dim MaxAllRow As Integer = 0
    ''' <summary>
    ''' A value of 1 selects the GetScreenOrder4WithTables function and any other value selects
    ''' GetScreenOrder4WithOutTables; the field starts at 0.
    ''' </summary>
    Dim WithTable As Integer = 0
    Dim IsNext As Boolean = True
    Dim objShared As A_SharedClass = New A_SharedClass
    ''' <summary>
    ''' Starts as a default instance and is replaced in the constructor. Its HoldSymbol prefixes the
    ''' customer label for some order types.
    ''' </summary>
    Dim stSettings As A_SharedClass.stSettingProgram = New A_SharedClass.stSettingProgram
    ''' <summary>
    ''' Settings are read once per form instance, after InitializeComponent, so later changes are
    ''' not seen until a new form is created.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        stSettings = objShared.Get_stSettingProgram


    End Sub
    ''' <summary>
    ''' Loads only invoice numbers into ds, newest Sell_Time first, from the function that WithTable
    ''' selects. Because ds is replaced, btnExecute_Click reloads it rather than reusing these rows.
    ''' </summary>
    Public Sub btnFirstTimeExecute_Click()
        Dim i As Integer = 0

        If WithTable = 1 Then
            ExecuteQuery("SELECT Invoice_No FROM GetScreenOrder4WithTables (0,@FromDate ,@ToDate) ORDER BY Sell_Time DESC", True)
        Else
            ExecuteQuery("SELECT Invoice_No FROM GetScreenOrder4WithOutTables (0,@FromDate ,@ToDate) ORDER BY Sell_Time DESC", True)
        End If
        If ds.Tables(0).Rows.Count > 0 Then
        End If
    End Sub
    Public Sub btnExecute_Click()
        ' Counts orders that have no screen-4 item lines. Subtracting it from the row index keeps
        ' filled panels contiguous: row i = 3 with one earlier skip goes to panel 3.
        Dim skipped As Integer = 0
        ' All eight panels start hidden and only panels filled in this pass become visible again,
        ' so slots left over from an earlier refresh with more orders disappear.
        gbxOrderNo1.Visible = False
        gbxOrderNo2.Visible = False
        gbxOrderNo3.Visible = False
        gbxOrderNo4.Visible = False
        gbxOrderNo5.Visible = False
        gbxOrderNo6.Visible = False
        gbxOrderNo7.Visible = False
        gbxOrderNo8.Visible = False

        If IsNext Then
            If WithTable = 1 Then
                ' mintPageSize is concatenated into TOP and the first function argument is the
                ' literal 0; ExecuteQuery adds the dates as parameters. Only rows with
                ' ReturnToOrderScreen4 = 1 are returned, oldest Sell_Time first.
                ExecuteQuery("SELECT TOP(" & mintPageSize & ") * FROM GetScreenOrder4WithTables (" & 0 & ",@FromDate ,@ToDate) WHERE ReturnToOrderScreen4 = 1 ORDER BY Sell_Time", True)
            Else
                ExecuteQuery("SELECT TOP(" & mintPageSize & ") * FROM GetScreenOrder4WithOutTables (" & 0 & ",@FromDate ,@ToDate) WHERE ReturnToOrderScreen4 = 1 ORDER BY Sell_Time", True)
            End If
        Else

            If WithTable = 1 Then
                ExecuteQuery("SELECT TOP(" & mintPageSize & ") * FROM GetScreenOrder4WithTables (" & 0 & ",@FromDate ,@ToDate) WHERE ReturnToOrderScreen4 = 1 ORDER BY Sell_Time", True)
            Else
                ExecuteQuery("SELECT TOP(" & mintPageSize & ") * FROM GetScreenOrder4WithOutTables (" & 0 & ",@FromDate ,@ToDate) WHERE ReturnToOrderScreen4 = 1 ORDER BY Sell_Time", True)
            End If
        End If


        ' Tables.Count is checked because, after a failed query, ExecuteQuery leaves an empty
        ' DataSet with no table.
        If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then

            ' Each order has its own Try, so an exception for one row leaves that row's panel
            ' unfilled and the loop moves on to the next row.
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                Try

                    ' When column 4 is "0", item lines come from SlaveInv by invoice number
                    ' (column 0). Otherwise they come from TempSlaveTable by order number (column
                    ' 0) and table number (column 5). Both joins keep only sub-categories whose
                    ' Secondary_Printer is screen 4.
                    If ds.Tables(0).Rows(i).Item(4).ToString = "0" Then
                        ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow" &
                                          " FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID" &
                                          " LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo" &
                                          " WHERE (Screens.ScreenNo = 4) AND Inv_No = @InvNo ORDER BY SubCategories.Sub_Cat_ID ", False,
                                          New SqlParameter() {New SqlParameter("@InvNo", ds.Tables(0).Rows(i).Item(0))})
                    Else
                        ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow" &
                                          " FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID" &
                                          " LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo" &
                                          " WHERE (Screens.ScreenNo = 4) AND TempSlaveTable.Order_No = @OrderNo AND TempSlaveTable.Table_No = @TableNo ORDER BY SubCategories.Sub_Cat_ID ", False,
                                          New SqlParameter() {New SqlParameter("@OrderNo", ds.Tables(0).Rows(i).Item(0)), New SqlParameter("@TableNo", ds.Tables(0).Rows(i).Item(5))})
                    End If


                    ' An order with no item lines for this screen gets no panel and increments
                    ' skipped.
                    If ds2.Tables(0).Rows.Count > 0 Then

                        ' Descriptions are split for display: "_" becomes a line break and "-"
                        ' becomes a space plus a line break, so "A_B-C" shows A, B and C on three
                        ' lines.
                        For r As Integer = 0 To ds2.Tables(0).Rows.Count - 1
                            ds2.Tables(0).Rows(r).Item("Ptoducts_Desc") = ds2.Tables(0).Rows(r).Item("Ptoducts_Desc").replace("_", vbCrLf)
                            ds2.Tables(0).Rows(r).Item("Ptoducts_Desc") = ds2.Tables(0).Rows(r).Item("Ptoducts_Desc").replace("-", " " & vbCrLf)
                        Next

                        ' Every control name uses the same slot number. For example, i = 4 with
                        ' skipped = 2 gives gbxOrderNo3, LblOrderNo3, dgvOrderNo3, PictureBox3,
                        ' lblTimer3 and LblCustName3, each looked up through TableLayoutPanel1 and
                        ' then the panel's own Controls.
                        Dim gbxOrder As String = "gbxOrderNo" & i + 1 - skipped
                        Dim lblOrder As String = "LblOrderNo" & i + 1 - skipped
                        Dim dgvOrder As String = "dgvOrderNo" & i + 1 - skipped
                        Dim pictureBox As String = "PictureBox" & i + 1 - skipped
                        Dim lblTimer As String = "lblTimer" & i + 1 - skipped
                        Dim Custname As String = "LblCustName" & i + 1 - skipped
                        ' Text for the customer label. It is built per order type below and
                        ' assigned after the Select.
                        Dim strPreLbl As String = ""

                        ' The order type selects the panel image and label colours. Types 1 and 5
                        ' share the TW image and LightBlue.
                        Select Case ds.Tables(0).Rows(i).Item("Order_Type_No").ToString                            'تيك اواي
                            Case "1"
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(pictureBox), PictureBox).BackgroundImage = My.Resources.TW
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder), Label).BackColor = Color.LightBlue
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(Custname), Label).BackColor = Color.LightBlue

                                strPreLbl = ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " "
                                ' Values above 100 have their ten-thousands prefix removed: 20005
                                ' Mod 10000 = 5. Values of 100 or less, and text
                                ' that Val reads as 0, are shown unchanged.
                                TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder).Text = IIf(Val(ds.Tables(0).Rows(i).Item(5).ToString) > 100, Val(ds.Tables(0).Rows(i).Item(5).ToString) Mod 10000, ds.Tables(0).Rows(i).Item(5).ToString)
                                ' The Tag keeps the raw column 0 key, even when the visible number
                                ' has been shortened.
                                TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder).Tag = ds.Tables(0).Rows(i).Item(0).ToString
                            Case "3"                           'داخلي
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(pictureBox), PictureBox).BackgroundImage = My.Resources.TA
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder), Label).BackColor = Color.LightPink
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(Custname), Label).BackColor = Color.LightPink
                                ' Type 3 rows read from SlaveInv are labelled like the other
                                ' types. Rows read from TempSlaveTable get the HoldSymbol prefix
                                ' and an empty order-number label instead.
                                If ds.Tables(0).Rows(i).Item(4).ToString = "0" Then
                                    strPreLbl = ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " "
                                    TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder).Text = IIf(Val(ds.Tables(0).Rows(i).Item(5).ToString) > 100, Val(ds.Tables(0).Rows(i).Item(5).ToString) Mod 10000, ds.Tables(0).Rows(i).Item(5).ToString)
                                    TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder).Tag = ds.Tables(0).Rows(i).Item(0).ToString
                                Else
                                    ' StatusType 2 and 3 each append a fixed suffix, and any other
                                    ' status appends a space. When the customer name is empty,
                                    ' column 5 is shown in its place. A non-numeric StatusType
                                    ' makes CDbl throw, and the row's Catch then drops the order.
                                    If CDbl(ds.Tables(0).Rows(i).Item("StatusType").ToString) = 2 Then 'اضافة
                                        If ds.Tables(0).Rows(i).Item("Cust_Name").ToString = "" Then
                                            strPreLbl = stSettings.HoldSymbol & " " & ds.Tables(0).Rows(i).Item(5).ToString & " اضافة"
                                        Else
                                            strPreLbl = stSettings.HoldSymbol & " " & ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " اضافة"
                                        End If

                                    ElseIf CDbl(ds.Tables(0).Rows(i).Item("StatusType").ToString) = 3 Then

                                        If ds.Tables(0).Rows(i).Item("Cust_Name").ToString = "" Then
                                            strPreLbl = stSettings.HoldSymbol & " " & ds.Tables(0).Rows(i).Item(5).ToString & " الغاء"
                                        Else
                                            strPreLbl = stSettings.HoldSymbol & " " & ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " الغاء"
                                        End If


                                    Else
                                        If ds.Tables(0).Rows(i).Item("Cust_Name").ToString = "" Then
                                            strPreLbl = stSettings.HoldSymbol & " " & ds.Tables(0).Rows(i).Item(5).ToString & " "
                                        Else
                                            strPreLbl = stSettings.HoldSymbol & " " & ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " "
                                        End If

                                    End If

                                    ' The order-number text is cleared because the number or name
                                    ' already appears in the customer label.
                                    TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder).Text = ""
                                    TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder).Tag = ds.Tables(0).Rows(i).Item(0).ToString
                                End If
                            Case "2"                              'دليفري
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(pictureBox), PictureBox).BackgroundImage = My.Resources.DE
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder), Label).BackColor = Color.LimeGreen
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(Custname), Label).BackColor = Color.LimeGreen

                                strPreLbl = ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " "
                                TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder).Text = IIf(Val(ds.Tables(0).Rows(i).Item(5).ToString) > 100, Val(ds.Tables(0).Rows(i).Item(5).ToString) Mod 10000, ds.Tables(0).Rows(i).Item(5).ToString)
                                TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder).Tag = ds.Tables(0).Rows(i).Item(0).ToString

                            Case "4"                         'مفيش
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(pictureBox), PictureBox).BackgroundImage = My.Resources.Time_attendance
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder), Label).BackColor = Color.Orange
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(Custname), Label).BackColor = Color.Orange
                                strPreLbl = ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " "
                                TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder).Text = IIf(Val(ds.Tables(0).Rows(i).Item(5).ToString) > 100, Val(ds.Tables(0).Rows(i).Item(5).ToString) Mod 10000, ds.Tables(0).Rows(i).Item(5).ToString)
                                TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder).Tag = ds.Tables(0).Rows(i).Item(0).ToString
                            ' Same look as type 1, but the customer name is preceded by HoldSymbol
                            ' and an asterisk.
                            Case "5" 'ktchen
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(pictureBox), PictureBox).BackgroundImage = My.Resources.TW
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder), Label).BackColor = Color.LightBlue
                                CType(TableLayoutPanel1.Controls(gbxOrder).Controls(Custname), Label).BackColor = Color.LightBlue

                                strPreLbl = stSettings.HoldSymbol & " * " & ds.Tables(0).Rows(i).Item("Cust_Name").ToString & " "
                                TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder).Text = IIf(Val(ds.Tables(0).Rows(i).Item(5).ToString) > 100, Val(ds.Tables(0).Rows(i).Item(5).ToString) Mod 10000, ds.Tables(0).Rows(i).Item(5).ToString)
                                TableLayoutPanel1.Controls(gbxOrder).Controls(lblOrder).Tag = ds.Tables(0).Rows(i).Item(0).ToString
                            ' Other types set no image, colours or order label, so the panel keeps
                            ' whatever an earlier refresh put there. The customer label still
                            ' receives the empty strPreLbl.
                            Case Else
                        End Select

                        ' Sell_Time goes through ToString and then CDate, so it is parsed with the
                        ' current culture. The label shows a 12-hour time and the Tag keeps the
                        ' day as dd/MM/yyyy.
                        TableLayoutPanel1.Controls(gbxOrder).Controls(lblTimer).Text = CDate(ds.Tables(0).Rows(i).Item("Sell_Time").ToString).ToString("hh:mm:ss tt")
                        TableLayoutPanel1.Controls(gbxOrder).Controls(lblTimer).Tag = CDate(ds.Tables(0).Rows(i).Item("Sell_Time").ToString).ToString("dd/MM/yyyy")
                        TableLayoutPanel1.Controls(gbxOrder).Controls(Custname).Text = strPreLbl
                        ' The panel becomes visible only after its labels are set, so an exception
                        ' before this point leaves it hidden.
                        TableLayoutPanel1.Controls(gbxOrder).Visible = True
                        ' AllCells sizing together with wrapping lets the line breaks inserted
                        ' above show as multi-line rows.
                        CType(TableLayoutPanel1.Controls(gbxOrder).Controls(dgvOrder), DataGridView).AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        CType(TableLayoutPanel1.Controls(gbxOrder).Controls(dgvOrder), DataGridView).AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                        CType(TableLayoutPanel1.Controls(gbxOrder).Controls(dgvOrder), DataGridView).DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        ' The grid keeps this table after the loop moves on, because the next
                        ' ExecuteSlaveQuery assigns a new DataSet to ds2 rather than clearing this
                        ' one.
                        CType(TableLayoutPanel1.Controls(gbxOrder).Controls(dgvOrder), DataGridView).DataSource = ds2.Tables(0)

                        ' The grid Tag records the source table: 0 for SlaveInv rows and 1 for
                        ' TempSlaveTable rows.
                        If ds.Tables(0).Rows(i).Item(4).ToString = "0" Then
                            CType(TableLayoutPanel1.Controls(gbxOrder).Controls(dgvOrder), DataGridView).Tag = 0
                        Else
                            CType(TableLayoutPanel1.Controls(gbxOrder).Controls(dgvOrder), DataGridView).Tag = 1
                        End If
                    Else
                        skipped = skipped + 1
                    End If


                Catch ex As Exception

                End Try
            Next
        Else
        End If
    End Sub
    Private Sub ExecuteQuery(ByVal PrvStr As String, ByVal WithParameter As Boolean)

        ds = New DataSet()
        Try
            connection = New SqlConnection(CSModule.ConStr)
            command = New SqlCommand
            adapter = New SqlDataAdapter(command)
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text
            If WithParameter = True Then
                command.Parameters.AddWithValue("@FromDate", FromDate)
                command.Parameters.AddWithValue("@ToDate", ToDate)
            End If

            adapter.Fill(ds, "Table")
            command.Dispose()
            connection.Dispose()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ExecuteSlaveQuery(ByVal PrvStr As String, ByVal WithParameter As Boolean, Optional ByVal ExtraParameters As SqlParameter() = Nothing)
        ds2 = New DataSet()
        Try
            connection = New SqlConnection(CSModule.ConStr)
            command = New SqlCommand
            adapter = New SqlDataAdapter(command)
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text
            If WithParameter = True Then
                command.Parameters.AddWithValue("@FromDate", FromDate)
                command.Parameters.AddWithValue("@ToDate", ToDate)
            End If
            If ExtraParameters IsNot Nothing Then
                ' A SqlParameter can belong to only one parameter collection, so each call needs
                ' new parameter objects, which btnExecute_Click builds for every row.
                command.Parameters.AddRange(ExtraParameters)
            End If
            adapter.Fill(ds2, "Table")
            command.Dispose()
            connection.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns the first column of the first row as an Integer. When no row comes back,
    ''' ExecuteScalar gives Nothing, which converts to 0; any exception also returns 0. The Finally
    ''' closes the connection only when an exception left it open.
    ''' </summary>
    Private Function ReturnSlaveDetails(ByVal PrvStr As String) As Integer
        Dim ReturnValue As Integer = 0
        Try
            connection = New SqlConnection(CSModule.ConStr)
            command = New SqlCommand
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text
            connection.Open()
            ReturnValue = command.ExecuteScalar()
            command.Dispose()
            connection.Dispose()
        Catch ex As Exception
            ReturnValue = 0
        Finally
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try

        Return ReturnValue
    End Function
    ''' <summary>
    ''' Runs a non-query, adding a NowDate parameter with the current local time when WithDate is
    ''' True. Exceptions are swallowed, and the Finally closes a connection left open.
    ''' </summary>
    Private Function ExecuteUpdateQuery(ByVal PrvStr As String, ByVal WithDate As Boolean) As Integer
        Try
            connection = New SqlConnection(CSModule.ConStr)
            command = New SqlCommand
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text
            If WithDate = True Then
                command.Parameters.AddWithValue("NowDate", Date.Now)
            End If
            connection.Open()
            command.ExecuteNonQuery()
            command.Dispose()
            connection.Dispose()
        Catch ex As Exception

        Finally
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try


    End Function
    ''' <summary>
    ''' Same pattern as ExecuteQuery but without parameters, filling ds3. After a failure ds3 is an
    ''' empty DataSet.
    ''' </summary>
    Private Sub ExecuteSelectQuery(ByVal PrvStr As String)
        ds3 = New DataSet()
        Try
            connection = New SqlConnection(CSModule.ConStr)
            command = New SqlCommand
            adapter = New SqlDataAdapter(command)
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text
            adapter.Fill(ds3, "Table")
            command.Dispose()
            connection.Dispose()
        Catch ex As Exception

        End Try


    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub
End Class
