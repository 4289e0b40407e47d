' Fills an order display for screen 1. It reads up to eight orders from one of two table-valued
' functions within FromDate and ToDate, then loads each order's lines routed to screen 1 and draws
' them into one of eight numbered group boxes. ExecuteQuery fills ds with the order list.
' ExecuteSlaveQuery fills ds2 with one order's lines, so btnExecute_Click must use ds2 before its
' next call replaces it. All four helpers share the form's connection and command fields and build
' a new connection from the connection string each time. Every helper discards any exception it
' meets.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports POSBuissnes.A_SharedClass
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Partial Public Class frm_OrderSecreen1X
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every query helper, each of which replaces it with a new SqlCommand, so it only
    ''' holds the most recent command.
    ''' </summary>
    Dim command As New SqlCommand

    ''' <summary>
    ''' Sent as the TOP count of the order query. At 8 it matches the eight slots gbxOrderNo1 to
    ''' gbxOrderNo8, so the slot number worked out below never goes past 8.
    ''' </summary>
    Dim mintPageSize As Integer = 8
    Dim MaxViewRow As Integer = 0
    Dim MaxAllRow As Integer = 0
    ''' <summary>
    ''' A value of 1 selects GetScreenOrder1WithTables; any other value selects
    ''' GetScreenOrder1WithOutTables.
    ''' </summary>
    Dim WithTable As Integer = 0
    Dim IsNext As Boolean = True

    Dim objShared As New POSBuissnes.A_SharedClass
    ''' <summary>
    ''' Filled in the constructor; its HoldSymbol prefixes the customer label for held and type 5
    ''' orders.
    ''' </summary>
    Dim stSettings As New POSBuissnes.A_SharedClass.stSettingProgram

    Public Sub New()
        ' Runs before InitializeComponent, so whatever it sets is already in effect when the
        ' designer builds the controls.
        SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
        stSettings = objShared.Get_stSettingProgram
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Fills ds with only the Invoice_No column, newest Sell_Time first, without the
    ''' ReturnToOrderScreen1 filter. The ds it leaves lacks the columns that btnExecute_Click reads
    ''' by index and name.
    ''' </summary>
    Public Sub btnFirstTimeExecute_Click()
        Dim Intcount As Integer = 0

        If WithTable = 1 Then
            ExecuteQuery("SELECT Invoice_No FROM GetScreenOrder1WithTables (0,@FromDate ,@ToDate) ORDER BY Sell_Time DESC", True)
        Else
            ExecuteQuery("SELECT Invoice_No FROM GetScreenOrder1WithOutTables (0,@FromDate ,@ToDate) ORDER BY Sell_Time DESC", True)
        End If

    End Sub
    Public Sub btnExecute_Click()
        Dim Intcount As Integer = 0


        ' Every slot is hidden first, so a slot that held an order last time stays hidden unless
        ' an order is drawn into it again below.
        gbxOrderNo1.Visible = False
        gbxOrderNo2.Visible = False
        gbxOrderNo3.Visible = False
        gbxOrderNo4.Visible = False
        gbxOrderNo5.Visible = False
        gbxOrderNo6.Visible = False
        gbxOrderNo7.Visible = False
        gbxOrderNo8.Visible = False
        ' Fetches up to mintPageSize orders flagged ReturnToOrderScreen1 = 1, oldest Sell_Time
        ' first. The page size is joined into the SQL text, while the dates go in as parameters.
        If IsNext = True Then
            If WithTable = 1 Then
                ExecuteQuery("SELECT TOP(" & mintPageSize & ") * FROM GetScreenOrder1WithTables (" & 0 & ",@FromDate ,@ToDate) WHERE ReturnToOrderScreen1 = 1 ORDER BY Sell_Time", True)

            Else
                ExecuteQuery("SELECT TOP(" & mintPageSize & ") * FROM GetScreenOrder1WithOutTables (" & 0 & ",@FromDate ,@ToDate) WHERE ReturnToOrderScreen1 = 1 ORDER BY Sell_Time", True)

            End If

        Else
            If WithTable = 1 Then
                ExecuteQuery("SELECT TOP(" & mintPageSize & ") * FROM GetScreenOrder1WithTables (" & 0 & ",@FromDate ,@ToDate) WHERE ReturnToOrderScreen1 = 1 ORDER BY Sell_Time", True)

            Else
                ExecuteQuery("SELECT TOP(" & mintPageSize & ") * FROM GetScreenOrder1WithOutTables (" & 0 & ",@FromDate ,@ToDate) WHERE ReturnToOrderScreen1 = 1 ORDER BY Sell_Time", True)

            End If

        End If


        ' ExecuteQuery recreates ds before its Try, so a failed query leaves a DataSet with no
        ' tables, and this check then skips drawing.
        If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            For i = 0 To ds.Tables(0).Rows.Count - 1
                ' An error in one order is caught below and discarded, and the loop moves on to
                ' the next order.
                Try
                    ' When column 4 is "0", the lines come from SlaveInv by invoice number (column
                    ' 0). Otherwise they come from TempSlaveTable by order number (column 0) and
                    ' table number (column 5).
                    If ds.Tables(0).Rows(i)(4).ToString = "0" Then
                        ' The description is P_EDesc, a space, then the text after the first '-'
                        ' in Ptoducts_Desc, or a blank when there is no '-'. For example,
                        ' "Burger-No onion" gives charindex 7 and len 15, so right(...,8) yields
                        ' "No onion".
                        ExecuteSlaveQuery("SELECT     dbo.Products.P_EDesc  + ' ' + case charindex('-',SlaveInv.Ptoducts_Desc,1) when  0 then ' ' else (right(SlaveInv.Ptoducts_Desc,  len(SlaveInv.Ptoducts_Desc)-charindex('-',SlaveInv.Ptoducts_Desc,1))) end as 'Ptoducts_Desc' , dbo.SlaveInv.Qty, dbo.SlaveInv.IndexRow FROM         dbo.SlaveInv INNER JOIN  dbo.SubCategories ON dbo.SlaveInv.Sub_Cat_ID = dbo.SubCategories.Sub_Cat_ID INNER JOIN  dbo.Products ON dbo.SubCategories.Sub_Cat_ID = dbo.Products.P_SubCat_No AND dbo.SlaveInv.Item_Barcode = dbo.Products.P_Barcode LEFT OUTER JOIN  dbo.Screens ON dbo.SubCategories.Secondary_Printer = dbo.Screens.ScreenNo  WHERE (Screens.ScreenNo = 1) AND Inv_No = @InvoiceNo ORDER BY SlaveInv.IndexRow", False, ds.Tables(0).Rows(i)(0))

                    Else
                        ' The text is compared with the number 2, so Visual Basic converts it to a
                        ' number. An empty StatusType cannot convert and throws. The Catch then
                        ' skips this order without raising Intcount, so its slot stays hidden.
                        If ds.Tables(0).Rows(i)("StatusType").ToString = 2 Then

                            ' Unlike the SlaveInv query, no space is added between P_EDesc and the
                            ' part after the '-'.
                            ExecuteSlaveQuery("SELECT  dbo.Products.P_EDesc  +  case charindex('-',TempSlaveTable.Ptoducts_Desc,1) when  0 then ' ' else (right(TempSlaveTable.Ptoducts_Desc,  len(TempSlaveTable.Ptoducts_Desc)-charindex('-',TempSlaveTable.Ptoducts_Desc,1))) end as 'Ptoducts_Desc',dbo.TempSlaveTable.Qty, dbo.TempSlaveTable.IndexRow   FROM         dbo.TempSlaveTable INNER JOIN   dbo.SubCategories ON dbo.TempSlaveTable.Sub_Cat_ID = dbo.SubCategories.Sub_Cat_ID INNER JOIN  dbo.Products ON dbo.SubCategories.Sub_Cat_ID = dbo.Products.P_SubCat_No AND dbo.TempSlaveTable.Item_Barcode = dbo.Products.P_Barcode LEFT OUTER JOIN  dbo.Screens ON dbo.SubCategories.Secondary_Printer = dbo.Screens.ScreenNo  WHERE (Screens.ScreenNo = 1) AND TempSlaveTable.Order_No = @InvoiceNo AND TempSlaveTable.Table_No = @TableNo ORDER BY TempSlaveTable.IndexRow ", False, ds.Tables(0).Rows(i)(0), ds.Tables(0).Rows(i)(5))
                        Else
                            ExecuteSlaveQuery(" SELECT   dbo.Products.P_EDesc  + case charindex('-',TempSlaveTable.Ptoducts_Desc,1) when  0 then ' ' else (right(TempSlaveTable.Ptoducts_Desc,  len(TempSlaveTable.Ptoducts_Desc)-charindex('-',TempSlaveTable.Ptoducts_Desc,1))) end as 'Ptoducts_Desc' ,   dbo.TempSlaveTable.Qty, dbo.TempSlaveTable.IndexRow  FROM    dbo.TempSlaveTable INNER JOIN dbo.SubCategories ON dbo.TempSlaveTable.Sub_Cat_ID = dbo.SubCategories.Sub_Cat_ID INNER JOIN   dbo.Products ON dbo.SubCategories.Sub_Cat_ID = dbo.Products.P_SubCat_No AND dbo.TempSlaveTable.Item_Barcode = dbo.Products.P_Barcode LEFT OUTER JOIN  dbo.Screens ON dbo.SubCategories.Secondary_Printer = dbo.Screens.ScreenNo  WHERE    (Screens.ScreenNo = 1) AND TempSlaveTable.Order_No = @InvoiceNo AND TempSlaveTable.Table_No = @TableNo ORDER BY TempSlaveTable.IndexRow", False, ds.Tables(0).Rows(i)(0), ds.Tables(0).Rows(i)(5))
                        End If


                    End If

                    ' If ExecuteSlaveQuery failed, ds2 has no table, so Tables(0) throws and the
                    ' order is dropped by the Catch.
                    If ds2.Tables(0).Rows.Count > 0 Then
                        For j = 0 To ds2.Tables(0).Rows.Count - 1
                            ' Each "_" becomes a line break and each "-" a space plus a line
                            ' break. For example, "Extra_cheese-hot" is shown as three lines in
                            ' the wrapped grid cell.
                            ds2.Tables(0).Rows(j)("Ptoducts_Desc") = ds2.Tables(0).Rows(j)("Ptoducts_Desc").replace("_", vbCrLf)
                            ds2.Tables(0).Rows(j)("Ptoducts_Desc") = ds2.Tables(0).Rows(j)("Ptoducts_Desc").replace("-", " " & vbCrLf)
                        Next

                        ' The arithmetic binds before &, so the slot is (i + 1) - Intcount. For
                        ' example, row i = 3 with one earlier order skipped goes into slot 3,
                        ' which keeps the filled slots packed from 1.
                        Dim gbxName As String = "gbxOrderNo" & (i + 1) - Intcount
                        Dim lblOrderNoName As String = "LblOrderNo" & (i + 1) - Intcount
                        Dim dgvName As String = "dgvOrderNo" & (i + 1) - Intcount
                        Dim PictureBox As String = "PictureBox" & (i + 1) - Intcount
                        Dim lblTimerName As String = "lblTimer" & (i + 1) - Intcount
                        Dim lblCustName As String = "LblCustName" & (i + 1) - Intcount
                        Dim Custname As String = ""
                        ' Order_Type_No picks the picture and the label colour. For any value
                        ' other than 1 to 5, the picture, colours and order-number label keep what
                        ' an earlier draw left there, and the customer label becomes empty.
                        Select Case ds.Tables(0).Rows(i)("Order_Type_No").ToString
                            Case "1"
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(PictureBox), PictureBox).BackgroundImage = My.Resources.TW()
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).BackColor = Color.LightBlue()
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblCustName), Label).BackColor = Color.LightBlue()
                                Custname = ds.Tables(0).Rows(i)("Cust_Name").ToString & " "
                                ' A value over 100 has its ten-thousands prefix removed, for
                                ' example 30012 Mod 10000 = 12. Values of 100 or less
                                ' are shown as stored. A non-numeric value gives Val 0, so its raw
                                ' text is shown.
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).Text = IIf(Val(ds.Tables(0).Rows(i)(5).ToString) > 100, Val(ds.Tables(0).Rows(i)(5).ToString) Mod 10000, ds.Tables(0).Rows(i)(5).ToString)
                                ' Tag keeps the invoice number from column 0, while the Text may
                                ' show a shortened column 5.
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).Tag = ds.Tables(0).Rows(i)(0).ToString

                            Case "3"
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(PictureBox), PictureBox).BackgroundImage = My.Resources.TA()
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).BackColor = Color.LightPink()
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblCustName), Label).BackColor = Color.LightPink()
                                ' A type 3 order whose column 4 is "0" is shown like the other
                                ' types. Otherwise the customer label is built from HoldSymbol,
                                ' the name or column 5 when the name is empty, and a suffix set by
                                ' StatusType.
                                If ds.Tables(0).Rows(i)(4).ToString = "0" Then
                                    Custname = ds.Tables(0).Rows(i)("Cust_Name").ToString & " "
                                    CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).Text = IIf(Val(ds.Tables(0).Rows(i)(5).ToString) > 100, Val(ds.Tables(0).Rows(i)(5).ToString) Mod 10000, ds.Tables(0).Rows(i)(5).ToString)
                                    CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).Tag = ds.Tables(0).Rows(i)(0).ToString
                                Else
                                    If ds.Tables(0).Rows(i)("StatusType").ToString = 2 Then
                                        If ds.Tables(0).Rows(i)("Cust_Name").ToString = "" Then
                                            ' The English suffix is used when InterfaceLanguage is
                                            ' 1; any other value gets the Arabic text.
                                            Custname = stSettings.HoldSymbol + " " & ds.Tables(0).Rows(i)(5).ToString & IIf(modGame.InterfaceLanguage = 1, " Add", " اضافة")
                                        Else
                                            Custname = stSettings.HoldSymbol + " " & ds.Tables(0).Rows(i)("Cust_Name").ToString & IIf(modGame.InterfaceLanguage = 1, " Add", " اضافة")
                                        End If
                                    ElseIf ds.Tables(0).Rows(i)("StatusType").ToString = 3 Then
                                        If ds.Tables(0).Rows(i)("Cust_Name").ToString = "" Then
                                            Custname = stSettings.HoldSymbol + " " & ds.Tables(0).Rows(i)(5).ToString & IIf(modGame.InterfaceLanguage = 1, " Cancel", " الغاء")
                                        Else
                                            Custname = stSettings.HoldSymbol + " " & ds.Tables(0).Rows(i)("Cust_Name").ToString & IIf(modGame.InterfaceLanguage = 1, " Cancel", " الغاء")

                                        End If
                                    Else
                                        If ds.Tables(0).Rows(i)("Cust_Name").ToString = "" Then
                                            Custname = stSettings.HoldSymbol + " " & ds.Tables(0).Rows(i)(5).ToString() & " "
                                        Else
                                            Custname = stSettings.HoldSymbol + " " & ds.Tables(0).Rows(i)("Cust_Name").ToString & " "
                                        End If

                                    End If
                                    ' The order-number label is blanked here because the customer
                                    ' label already carries the name or column 5.
                                    CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).Text = ""

                                    CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).Tag = ds.Tables(0).Rows(i)(0).ToString

                                End If


                            Case "2"
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(PictureBox), PictureBox).BackgroundImage = My.Resources.DE()
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).BackColor = Color.LimeGreen()
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblCustName), Label).BackColor = Color.LimeGreen()

                                Custname = ds.Tables(0).Rows(i)("Cust_Name").ToString & " "
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).Text = IIf(Val(ds.Tables(0).Rows(i)(5).ToString) > 100, Val(ds.Tables(0).Rows(i)(5).ToString) Mod 10000, ds.Tables(0).Rows(i)(5).ToString)
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).Tag = ds.Tables(0).Rows(i)(0).ToString

                            Case "4"
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(PictureBox), PictureBox).BackgroundImage = My.Resources.Time_attendance()
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).BackColor = Color.Orange()
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblCustName), Label).BackColor = Color.Orange()

                                Custname = ds.Tables(0).Rows(i)("Cust_Name").ToString & " "
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).Text = IIf(Val(ds.Tables(0).Rows(i)(5).ToString) > 100, Val(ds.Tables(0).Rows(i)(5).ToString) Mod 10000, ds.Tables(0).Rows(i)(5).ToString)
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).Tag = ds.Tables(0).Rows(i)(0).ToString
                            Case "5"
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(PictureBox), PictureBox).BackgroundImage = My.Resources.TW()
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).BackColor = Color.LightBlue()
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblCustName), Label).BackColor = Color.LightBlue()
                                ' Type 5 uses the same picture and colours as type 1, but adds
                                ' HoldSymbol and " * " before the name.
                                Custname = stSettings.HoldSymbol + " * " & ds.Tables(0).Rows(i)("Cust_Name").ToString & " "
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).Text = IIf(Val(ds.Tables(0).Rows(i)(5).ToString) > 100, Val(ds.Tables(0).Rows(i)(5).ToString) Mod 10000, ds.Tables(0).Rows(i)(5).ToString)
                                CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(lblOrderNoName), Label).Tag = ds.Tables(0).Rows(i)(0).ToString
                        End Select

                        ' The Sell_Time value goes through ToString and back to DateTime, so it is
                        ' parsed with the current culture. The label shows 12-hour time, and Tag
                        ' keeps the date as dd/MM/yyyy.
                        CType(TableLayoutPanel1.Controls(gbxName).Controls(lblTimerName), Label).Text = CType(ds.Tables(0).Rows(i)("Sell_Time").ToString, DateTime).ToString("hh:mm:ss tt")
                        CType(TableLayoutPanel1.Controls(gbxName).Controls(lblTimerName), Label).Tag = CType(ds.Tables(0).Rows(i)("Sell_Time").ToString, DateTime).ToString("dd/MM/yyyy")
                        CType(TableLayoutPanel1.Controls(gbxName).Controls(lblCustName), Label).Text = Custname

                        ' The slot is made visible only after its labels are filled.
                        CType(Me.TableLayoutPanel1.Controls(gbxName), GroupBox).Visible = True

                        CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(dgvName), DataGridView).AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                        CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(dgvName), DataGridView).AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                        CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(dgvName), DataGridView).DefaultCellStyle.WrapMode = DataGridViewTriState.True
                        ' The grid is bound to this order's own table. The next ExecuteSlaveQuery
                        ' assigns a new DataSet to ds2, so this binding keeps the rows just
                        ' loaded.
                        CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(dgvName), DataGridView).DataSource = ds2.Tables(0)
                        ' Mono sizes the columns to the new lines only when asked, so an order
                        ' moved into a slot would keep the widths of the one before it.
                        CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(dgvName), DataGridView).AutoResizeColumns()
                        ' Tag records the source of the lines: 0 for SlaveInv and 1 for
                        ' TempSlaveTable, following the same column 4 test as the query choice.
                        If ds.Tables(0).Rows(i)(4).ToString = "0" Then
                            CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(dgvName), DataGridView).Tag = 0
                        Else
                            CType(Me.TableLayoutPanel1.Controls(gbxName).Controls(dgvName), DataGridView).Tag = 1
                        End If


                    Else
                        ' Counts orders with no lines for screen 1, so the following orders move
                        ' up one slot instead of leaving a gap.
                        Intcount = Intcount + 1

                    End If

                Catch ex As Exception

                End Try

            Next
        End If

    End Sub
    Private Sub ExecuteQuery(ByVal PrvStr As String, ByVal WithParameter As Boolean)
        ' Set before the Try, so after a failure ds is empty rather than holding the previous
        ' results.
        ds = New DataSet

        Try
            connection = New SqlClient.SqlConnection(POSBuissnes.CSModule.ConStr)
            command = New SqlClient.SqlCommand
            adapter = New SqlClient.SqlDataAdapter(command)
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text
            If WithParameter = True Then

                command.Parameters.AddWithValue("@FromDate", FromDate)
                command.Parameters.AddWithValue("@ToDate", ToDate)
            End If


            ' Fill opens the closed connection and closes it again itself. The result table is
            ' named "Table" and is the only table, so callers read it as Tables(0).
            adapter.Fill(ds, "Table")

            command.Dispose()
            connection.Dispose()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub ExecuteSlaveQuery(ByVal PrvStr As String, ByVal WithParameter As Boolean, Optional ByVal InvoiceNo As Object = Nothing, Optional ByVal TableNo As Object = Nothing)
        ds2 = New DataSet

        Try
            connection = New SqlClient.SqlConnection(POSBuissnes.CSModule.ConStr)
            command = New SqlClient.SqlCommand
            adapter = New SqlClient.SqlDataAdapter(command)
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text
            If WithParameter = True Then

                command.Parameters.AddWithValue("@FromDate", FromDate)
                command.Parameters.AddWithValue("@ToDate", ToDate)
            End If
            ' Each of these parameters is added only when passed. The SlaveInv query passes no
            ' table number, and its SQL does not use @TableNo.
            If InvoiceNo IsNot Nothing Then
                command.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            End If
            If TableNo IsNot Nothing Then
                command.Parameters.AddWithValue("@TableNo", TableNo)
            End If
            adapter.Fill(ds2, "Table")

            command.Dispose()
            connection.Dispose()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Returns the first column of the first row as an Integer. No rows gives Nothing, which
    ''' converts to 0. A DBNull or non-numeric value fails the conversion, and the Catch returns 0.
    ''' </summary>
    Private Function ReturnSlaveDetails(ByVal PrvStr As String) As Integer
        ReturnSlaveDetails = 0
        Try
            connection = New SqlClient.SqlConnection(POSBuissnes.CSModule.ConStr)
            command = New SqlClient.SqlCommand
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text
            connection.Open()
            ReturnSlaveDetails = command.ExecuteScalar

            command.Dispose()
            connection.Dispose()

        Catch ex As Exception
            ReturnSlaveDetails = 0
        Finally
            ' Closes the connection in Finally, so it is also closed when ExecuteScalar throws
            ' after the open.
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Runs a statement that returns no rows, discarding any error. When WithDate is True, the
    ''' current local time is bound as NowDate.
    ''' </summary>
    Private Function ExecuteUpdateQuery(ByVal PrvStr As String, ByVal WithDate As Boolean) As Integer
        Try
            connection = New SqlClient.SqlConnection(POSBuissnes.CSModule.ConStr)
            command = New SqlClient.SqlCommand
            command.Connection = connection
            command.CommandText = PrvStr
            command.CommandType = CommandType.Text
            If WithDate = True Then
                command.Parameters.AddWithValue("NowDate", DateTime.Now)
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

End Class
