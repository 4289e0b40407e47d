' Displays pending orders in the order panels of a table layout and refreshes them from the screen
' transactions every five seconds. A background worker reads the transaction rows into
' dtTransactions and runs FillScreenOrders on the UI thread. For each row, FillScreenOrders either
' redraws the grid of the visible panel already showing that order, colouring changed, new and
' removed lines, or takes a hidden panel through GetPanelOrder and fills it through
' DealingWithOrders. Panels are read and written through labels found by TabIndex inside each
' panel's inner panel: 0 holds the order type, 2 the point name and 3 the order number. A complete
' button hides its panel, repacks the columns, marks the order as completed and may print a
' kitchen report, and each panel's timer shows its elapsed time as mm:ss.
Imports System.ComponentModel
Imports POSBuissnes
Imports POSBuissnes.ScreenTransactions
Public Class frm_OrderSecreen3
    Dim oShared As New A_SharedClass
    Dim stCompInfo As A_SharedClass.stCompanyInfo
    Dim stPoint As A_SharedClass.stPointInfo
    ''' <summary>
    ''' Holds the item rows of the order being handled. FillScreenOrders replaces it for each
    ''' transaction row, and DealingWithOrders and FillOrderInPanel read it, so those calls must run
    ''' while it still holds that order's items.
    ''' </summary>
    Dim dtTable As New DataTable
    ''' <summary>
    ''' Replaced on the worker thread at each poll, then read on the UI thread by FillScreenOrders
    ''' and Get_InfoBasicForOrder.
    ''' </summary>
    Dim dtTransactions As New DataTable
    ''' <summary>
    ''' The panel chosen by the last DealingWithOrders call.
    ''' </summary>
    Dim panel As New Panel
    ''' <summary>
    ''' 1-based position, in Tag order, of the panel last handed out by GetPanelOrder. It persists
    ''' between calls, so successive new orders rotate through the panels instead of always starting
    ''' at the first.
    ''' </summary>
    Dim indexPanel As Integer = 0
    Dim stOrder As stOrderInfo
    Dim CountOrders As Integer = 0
    ''' <summary>
    ''' Company, branch and point ids of the order about to be shown. Get_InfoBasicForOrder sets
    ''' them and DealingWithOrders reads them to look up the point name.
    ''' </summary>
    Dim CompIdForOrder, BranchIdForOrder, PointIdForOrder As Integer
    ''' <summary>
    ''' Elapsed ticks per panel, shown by UpdateTimer and reset to zero when that panel's order is
    ''' completed.
    ''' </summary>
    Dim counterTimer1, counterTimer2, counterTimer3, counterTimer4, counterTimer5 As Integer
    ''' <summary>
    ''' Settings loaded at form load; the complete handlers check element 9 to decide whether to
    ''' print.
    ''' </summary>
    Dim arrSetting() As String
    ''' <summary>
    ''' Maps an order key (source name followed by the order number) to a dictionary of item
    ''' description and total quantity, as last seen, so the next poll can tell what changed.
    ''' </summary>
    Private previousOrderItems As New Dictionary(Of String, Dictionary(Of String, Integer))()
    Private WithEvents bgWorker As New BackgroundWorker()
    ''' <summary>
    ''' Cleared in FormClosing. The worker loop checks it together with CancellationPending before
    ''' each poll.
    ''' </summary>
    Private keepRunning As Boolean = True
    ''' <summary>
    ''' Taken for the whole of FillScreenOrders, so two runs never interleave over dtTable, the
    ''' panels and previousOrderItems.
    ''' </summary>
    Private ReadOnly screenLock As New Object()
    ''' <summary>
    ''' Decremented by each complete handler.
    ''' </summary>
    Dim CounterOrders As Short = 0
    ''' <summary>
    ''' Company and point info are read once here; FillArraySettings later passes the company and
    ''' branch ids to the settings lookup.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        stCompInfo = oShared.Get_CompanyInfo()
        stPoint = oShared.Get_PointInfo()
    End Sub
    ''' <summary>
    ''' Places the form at the position stored for this form's name: column 0 of the first row is X
    ''' and column 1 is Y. At least one row is needed, or reading Rows(0) throws.
    ''' </summary>
    Private Sub CoordinatesScreen()
        Dim X As Integer = 0
        Dim Y As Integer = 0
        Dim dt As DataTable = ScreensSettings.GetCoordinatesScreen(Me.Name)
        X = dt.Rows(0)(0)
        Y = dt.Rows(0)(1)
        Me.Location = New Point(X, Y)

    End Sub
    ''' <summary>
    ''' Panels are hidden first, so GetPanelOrder and FindPanelByOrderNo treat every panel as free.
    ''' The worker's UI updates go through Invoke and therefore wait until this handler returns.
    ''' </summary>
    Private Sub frmOrderSecreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        HidePanelsInTableLayout()
        OrganizePanelsInScreen()
        CoordinatesScreen()
        bgWorker.WorkerSupportsCancellation = True
        bgWorker.RunWorkerAsync()
        FillArraySettings()
    End Sub
    Private Sub FillArraySettings()
        ' Passes 1 together with the company and branch ids; the complete handlers read the
        ' returned array by position.
        arrSetting = programsettings.GetAllSettings(1, stCompInfo.compId, stCompInfo.branchId)
    End Sub
    ''' <summary>
    ''' Marks only the first transaction row, by its Trans_id. An empty table does nothing, and an
    ''' error is only printed to the debug output.
    ''' </summary>
    Private Sub DistinctionOrderUpLoadedToScreenInDatabase()
        Try
            If dtTransactions.Rows.Count > 0 Then
                ScreenTransactions.DistinctionOrderUpLoadedToScreenInDatabase(dtTransactions.Rows(0).Item("Trans_id"))
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ' حساب ارتفاع الصف
    Private Sub AdjustRowHeight(ByRef dgv As DataGridView)
        ' Sizes each row from its first non-empty cell only: text over 50 characters gives 120
        ' pixels, anything else gives 60. For example, a 51-character description gives 120 even
        ' if later cells are short, while a 10-character first cell gives 60 even if later cells
        ' are long. Rows whose cells are all empty keep their height.
        For Each row As DataGridViewRow In dgv.Rows
            For Each cell As DataGridViewCell In row.Cells
                If cell.Value IsNot Nothing Then
                    ' نص الخلية
                    Dim cellText As String = cell.Value.ToString()
                    Dim lineLength As Integer = cellText.Length

                    ' ضبط ارتفاع الصف بناءً على النص
                    If lineLength > 50 Then
                        row.Height = 120
                    Else
                        row.Height = 60 ' ارتفاع افتراضي
                    End If
                    Exit For ' إذا تم ضبط الارتفاع يتم تجاهل باقي الخلايا في نفس الصف
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Turns every hyphen in each non-empty cell into a space; for example "A-B" becomes "A B".
    ''' Cells without a hyphen are left as they are.
    ''' </summary>
    Private Sub ReplaceDashInCellText(dgv As DataGridView)
        For Each row As DataGridViewRow In dgv.Rows
            For Each cell As DataGridViewCell In row.Cells
                If cell.Value IsNot Nothing Then
                    ' تحقق من وجود الرمز "-"
                    Dim cellText As String = cell.Value.ToString()
                    If cellText.Contains("-") Then
                        ' استبدال كل "-" بفراغ
                        For i As Integer = 0 To (cellText.Length) - 1
                            cell.Value = cellText.Replace("-", " ") ' استبدال بفراغ
                        Next
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Picks the panel for a new order. The table layout's panels are sorted by numeric Tag, with a
    ''' non-numeric Tag counting as 0. indexPanel then advances by one, and from there the first
    ''' hidden panel is taken, wrapping from last to first. Example with 5 panels and indexPanel 4
    ''' before the call, where panels 5 and 1 are visible and panel 2 is hidden: indexPanel becomes
    ''' 5, panel 5 is visible so it moves to 1, panel 1 is visible so it moves to 2, and panel 2 is
    ''' returned.
    ''' </summary>
    Private Function GetPanelOrder() As Panel
        Dim panelOrder As Panel
        indexPanel += 1
        Dim panels As New List(Of Panel)()
        Try
            For Each panel As Control In tableLayout.Controls
                If TypeOf panel Is Panel Then
                    panels.Add(DirectCast(panel, Panel))
                End If
            Next

            ' ترتيب اللوحات بناءً على الخاصية Tag
            panels.Sort(Function(x, y)
                            Dim xOrder As Integer = If(IsNumeric(x.Tag), Convert.ToInt32(x.Tag), 0)
                            Dim yOrder As Integer = If(IsNumeric(y.Tag), Convert.ToInt32(y.Tag), 0)
                            Return xOrder.CompareTo(yOrder)
                        End Function)

            ' الحصول على اللوحة في الصف المحدد
            If indexPanel > panels.Count Then
                ' indexPanel cycles 1 to N over the panels, skipping panels that still show an
                ' order; if every panel is showing one, the cycled panel is used.
                indexPanel = 1
            End If
            For attempt As Integer = 1 To panels.Count
                If Not panels(indexPanel - 1).Visible Then Exit For
                indexPanel += 1
                If indexPanel > panels.Count Then indexPanel = 1
            Next
            panelOrder = panels(indexPanel - 1)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        ' When the layout holds no panels, panels(0) throws, the error is printed, and Nothing is
        ' returned.
        Return panelOrder
    End Function
    Private Function FillDataTableOrder(ByVal dtOrder As Object) As DataTable
        Try
            For i = 0 To dtOrder.Rows.Count - 1
                Dim drowItem As DataRow = dtTable.NewRow
                If Not IsDBNull(dtOrder.Rows(i).Item("ItemName")) Then
                    drowItem("ItemName") = dtOrder.Rows(i)("ItemName")
                End If
                If Not IsDBNull(dtOrder.Rows(i)("Quantity")) Then
                    drowItem("Quantity") = dtOrder.Rows(i)("Quantity")
                End If
                dtTable.Rows.Add(drowItem)
            Next
            Return dtTable
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Starts the timer that matches the panel by name; a panel with any other name gets no timer.
    ''' </summary>
    Private Sub RunTimers(ByRef targetPanel As Object)
        If targetPanel.Name = "OrderPanel_1" Then
            TimerOrder_1.Start()
        ElseIf targetPanel.Name = "OrderPanel_2" Then
            TimerOrder_2.Start()
        ElseIf targetPanel.Name = "OrderPanel_3" Then
            TimerOrder_3.Start()
        ElseIf targetPanel.Name = "OrderPanel_4" Then
            TimerOrder_4.Start()
        ElseIf targetPanel.Name = "OrderPanel_5" Then
            TimerOrder_5.Start()
        End If
    End Sub
    ''' <summary>
    ''' Fills the labels inside the panel's inner panel by TabIndex (0 order type, 2 point name, 3
    ''' order number), and gives its grid one row per item with description and quantity. Hyphens
    ''' are then turned into spaces and row heights are set. Rows are appended to whatever the grid
    ''' already holds, so the grid must be empty beforehand, which the complete handlers ensure.
    ''' </summary>
    Private Sub FillOrderInPanel(ByRef targetPanel As Panel, ByRef dtTable As DataTable, ByRef stOrder As stOrderInfo)
        Try
            For Each item As Control In targetPanel.Controls
                If TypeOf item Is Panel Then
                    Dim pnl As Panel = CType(item, Panel)
                    For Each _item As Control In pnl.Controls
                        If TypeOf _item Is Label Then
                            Select Case _item.TabIndex
                                Case 0
                                    ' Setting this text raises the type label's TextChanged
                                    ' handler, which colours the label by order type.
                                    _item.Text = stOrder.OrderType
                                Case 2
                                    _item.Text = stOrder.PointName
                                Case 3
                                    _item.Text = stOrder.OrderNo
                            End Select
                        End If
                    Next
                End If
                If TypeOf item Is DataGridView Then
                    Dim dgv As DataGridView = CType(item, DataGridView)
                    For Each Row As DataRow In dtTable.Rows
                        dgv.Rows.Add(Row("Ptoducts_Desc"), Row("Qty"))
                    Next
                    ReplaceDashInCellText(dgv)
                    AdjustRowHeight(dgv)

                End If
            Next

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub
    Private Function Get_OrderNo() As Integer
        Dim OrderNo As Integer = PrintCrystalReport.Get_OrderNo()
        OrderNo += 1
        Return OrderNo
    End Function
    Private Sub OrganizePanelsInScreen()
        tableLayout.SetColumn(OrderPanel_1, 0)   ' العمود الأول
        tableLayout.SetColumn(OrderPanel_1, 1)
        tableLayout.SetColumn(OrderPanel_1, 2)
        tableLayout.SetColumn(OrderPanel_1, 3)
        tableLayout.SetColumn(OrderPanel_1, 4)
    End Sub
    ''' <summary>
    ''' Chooses the column for a panel about to be shown. Walking the layout's panels in control
    ''' order, each visible one sets the index to its column plus one, and the walk stops once that
    ''' reaches 2. With no visible panel the new one goes to column 0. For example, a visible panel
    ''' in column 0 gives 1 and the walk goes on, and one in column 1 then gives 2 and stops.
    ''' </summary>
    Private Sub StabilizingPanelInColumnIndexInTableLayoutPanel(ByRef panel As Panel)
        Dim index As Integer = 0
        For Each Item As Control In tableLayout.Controls
            If TypeOf Item Is Panel Then
                Dim Pnl As Panel = CType(Item, Panel)
                Debug.Print(Pnl.Name)
                If Pnl.Visible = True Then
                    index = tableLayout.GetColumn(Pnl)
                    index += 1
                    If index >= 2 Then Exit For
                End If
            End If
        Next
        tableLayout.SetColumn(panel, index)
    End Sub
    ''' <summary>
    ''' Closes the gaps after a panel is hidden. Visible panels are sorted by their current column
    ''' and given columns 0, 1, 2 and so on in that order, so visible panels in columns 0, 2 and 4
    ''' move to 0, 1 and 2. OrderBy is stable, so panels sharing a column keep their control order.
    ''' Hidden panels keep their columns.
    ''' </summary>
    Private Sub ShiftPanel()
        ' إنشاء قائمة لتخزين اللوحات مع مواقعها
        Dim visiblePanels As New List(Of Tuple(Of Panel, Integer))()

        ' جمع اللوحات المرئية مع مواقعها
        For Each Item As Control In tableLayout.Controls
            If TypeOf Item Is Panel Then
                Dim Pnl As Panel = CType(Item, Panel)
                If Pnl.Visible Then
                    Dim currentColumn As Integer = tableLayout.GetColumn(Pnl)
                    visiblePanels.Add(Tuple.Create(Pnl, currentColumn)) ' تخزين اللوحة مع موقعها
                End If
            End If
        Next

        ' ترتيب اللوحات بناءً على المواقع
        visiblePanels = visiblePanels.OrderBy(Function(x) x.Item2).ToList()

        ' إعادة ترتيب اللوحات في TableLayoutPanel
        Dim newIndex As Integer = 0
        For Each item In visiblePanels
            tableLayout.SetColumn(item.Item1, newIndex) ' وضع اللوحة في الموضع الجديد
            newIndex += 1 ' زيادة الموضع
        Next

        newIndex = 0
        Dim remainingPanels As New List(Of Panel)()

        ' This second pass collects the visible panels again and keeps the column order set
        ' above.
        For Each Item As Control In tableLayout.Controls
            If TypeOf Item Is Panel Then
                Dim Pnl As Panel = CType(Item, Panel)
                If Pnl.Visible Then
                    remainingPanels.Add(Pnl)
                End If
            End If
        Next

        remainingPanels = remainingPanels.OrderBy(Function(p) tableLayout.GetColumn(p)).ToList()
        For Each Pnl In remainingPanels
            tableLayout.SetColumn(Pnl, newIndex)
            newIndex += 1 ' زيادة الموضع
        Next
    End Sub


    Private Sub ShowPanel(ByRef panel As Panel)
        panel.Visible = True
        panel.Refresh()
    End Sub
    Private Sub HidePanel(ByRef panel As Panel)
        panel.Visible = False
    End Sub
    Private Sub CleaingDataGridView(ByRef dgv As DataGridView)
        dgv.Rows.Clear()
    End Sub
    Private Sub StopTimer(ByRef timer As Timer)
        timer.Stop()
    End Sub
    ''' <summary>
    ''' Shows a new order in a free panel. The order number comes from the first row of dtTable:
    ''' Inv_No for screen orders, Table_No for any other source. The point name comes from the point
    ''' looked up with the ids that Get_InfoBasicForOrder stored. An empty dtTable throws at
    ''' Rows(0), which is caught and printed, so no panel is shown.
    ''' </summary>
    Private Sub DealingWithOrders(SourceOrder As String)
        Try
            Select Case SourceOrder
                Case A_SharedClass.enSourceOrder.Screens.ToString
                    stOrder.OrderNo = dtTable.Rows(0).Item("Inv_No")
                    ' These type texts must match what FillScreenOrders passes to
                    ' FindPanelByOrderNo, or the shown order would never be found again and a
                    ' second panel would be filled for it.
                    stOrder.OrderType = enOrdersType.Takeway.ToString
                    stOrder.PointName = PointOfSales.Get_PointInfo(CompIdForOrder, BranchIdForOrder, PointIdForOrder).Rows(0).Item("Point_AName")
                Case Else
                    stOrder.OrderNo = dtTable.Rows(0).Item("Table_No")
                    stOrder.OrderType = enOrdersType.DriveThru.ToString
                    stOrder.PointName = PointOfSales.Get_PointInfo(CompIdForOrder, BranchIdForOrder, PointIdForOrder).Rows(0).Item("Point_AName")
            End Select
            ' Pick, place, fill, show, then start the timer. The panel is placed while still
            ' hidden, so StabilizingPanelInColumnIndexInTableLayoutPanel counts only the panels
            ' already showing.
            panel = GetPanelOrder()
            StabilizingPanelInColumnIndexInTableLayoutPanel(panel)
            FillOrderInPanel(panel, dtTable, stOrder)
            ShowPanel(panel)
            RunTimers(panel)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub
    Private Sub CleaningDataTable(ByRef dataTable As DataTable)
        dataTable.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Hides only the direct Panel children of the table layout; inner panels keep their own
    ''' visibility.
    ''' </summary>
    Private Sub HidePanelsInTableLayout()
        For Each item As Control In tableLayout.Controls
            If TypeOf item Is Panel Then
                Dim pnl As Panel = CType(item, Panel)
                pnl.Visible = False
            End If
        Next

    End Sub
    Private Sub CompleteWithHoldScreen(TableNo As Integer)
        For Each frm As Form In Application.OpenForms
            If frm.Name = "frm_HoldTablesRetrieval" Then
                For Each item As Control In frm.Controls
                    If TypeOf item Is Button Then
                        Dim btn As Button = CType(item, Button)
                        If btn.Name = TableNo Then
                            btn.ForeColor = Color.Green
                        End If
                    End If
                Next
            End If
        Next

    End Sub
    Private Sub ReadOrderFromScreensTransaction()
        ' Runs on the worker thread and replaces dtTransactions with a fresh table at each poll.
        dtTransactions = ScreenTransactions.Get_AllScreenTransactions()
    End Sub
    ''' <summary>
    ''' Called only for what it stores in CompIdForOrder, BranchIdForOrder and PointIdForOrder; its
    ''' return value is not used.
    ''' </summary>
    Private Function Get_InfoBasicForOrder(Id As Integer, Source As String)
        For Each row As DataRow In dtTransactions.Rows
            ' The first row of the order's own kind wins: its invoice number for a screen order,
            ' its table number for any other. If nothing matches, the ids from the previous order
            ' remain in the fields.
            If Source = A_SharedClass.enSourceOrder.Screens.ToString AndAlso row("Invoice_No") = Id Then
                CompIdForOrder = row("Comp_Id")
                BranchIdForOrder = row("Branch_Id")
                PointIdForOrder = row("Point_Id")
                Exit For
            ElseIf Source <> A_SharedClass.enSourceOrder.Screens.ToString AndAlso row("Table_No") = Id Then
                CompIdForOrder = row("Comp_Id")
                BranchIdForOrder = row("Branch_Id")
                PointIdForOrder = row("Point_Id")
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Runs on the UI thread once per poll and goes through every transaction row. A nonzero
    ''' Invoice_No marks a screen order, whose items come from the invoice; otherwise a nonzero
    ''' Table_No marks a restaurant order, whose items come from the held table. If a visible panel
    ''' already shows that number and type, its grid is redrawn only when the items changed;
    ''' otherwise a new panel is filled. In both branches the current items are then saved in
    ''' previousOrderItems for the next poll.
    ''' </summary>
    Private Sub FillScreenOrders()
        SyncLock screenLock
            Try
                For Each row As DataRow In dtTransactions.Rows
                    ' Clearing first means a row whose numbers are both zero leaves dtTable empty
                    ' instead of holding the previous order's items.
                    dtTable.Rows.Clear()

                    Dim OrderId As Integer = 0
                    Dim Source As String = ""


                    ' Invoice_No wins when both numbers are set. With both zero, Source stays
                    ' empty, OrderId stays 0 and the key becomes "0".
                    If row("Invoice_No") <> 0 Then
                        dtTable = POSBuissnes.Invoice.GetInformationInvoiceForLScreenFromSlaveInvoice(row("Invoice_No"))
                        OrderId = row("Invoice_No")
                        Source = A_SharedClass.enSourceOrder.Screens.ToString
                    ElseIf row("Table_No") <> 0 Then
                        dtTable = Hold_Table.Get_SlaveTableByHoldNo(row("Table_No"))
                        OrderId = row("Table_No")
                        Source = A_SharedClass.enSourceOrder.Restaurant.ToString
                    End If

                    ' An invoice and a table may carry the same number, so the panel is found by
                    ' number and order type, and the snapshot is kept under source and number.
                    Dim OrderKey As String = Source & OrderId
                    ' The type passed here is the same label text DealingWithOrders writes:
                    ' Takeway for screen orders and DriveThru for all others.
                    Dim existingPanel As Panel = FindPanelByOrderNo(OrderId, If(Source = A_SharedClass.enSourceOrder.Screens.ToString, enOrdersType.Takeway, enOrdersType.DriveThru).ToString)

                    If existingPanel IsNot Nothing Then

                        For Each ctrl As Control In existingPanel.Controls
                            If TypeOf ctrl Is DataGridView Then
                                Dim dgv As DataGridView = CType(ctrl, DataGridView)

                                ' إعداد الخصائص لضمان تمدد الصفوف
                                dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                                dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
                                dgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft

                                ' Keys are product descriptions with " - " turned into line
                                ' breaks, so rows with the same description share one entry
                                ' holding their total quantity.
                                Dim currentItemsNew As New Dictionary(Of String, Integer)
                                ' For example, rows "Tea - Sugar" with 1 and "Tea - Sugar" with 2
                                ' give the single key "Tea", line break, "Sugar" with quantity 3.
                                For Each innerRow As DataRow In dtTable.Rows
                                    Dim productDesc As String = innerRow("Ptoducts_Desc").ToString().Replace(" - ", Environment.NewLine)
                                    Dim qty As Integer = Convert.ToInt32(innerRow("Qty"))
                                    currentItemsNew(productDesc) = If(currentItemsNew.ContainsKey(productDesc), currentItemsNew(productDesc), 0) + qty
                                Next

                                ' استرجاع العناصر السابقة
                                Dim previousItems As New Dictionary(Of String, Integer)
                                If previousOrderItems.ContainsKey(OrderKey) Then
                                    previousItems = previousOrderItems(OrderKey)
                                Else
                                    ' حالة العنصر لم يُسجل سابقًا، نضع الأعمدة الحالية في العناصر السابقة
                                    For Each dgvRow As DataGridViewRow In dgv.Rows
                                        If Not dgvRow.IsNewRow Then
                                            Dim prevItemName As String = dgvRow.Cells(0).Value.ToString().Replace(" - ", Environment.NewLine)
                                            Dim qty As Integer = Convert.ToInt32(dgvRow.Cells(1).Value)
                                            previousItems(prevItemName) = qty
                                        End If
                                    Next
                                End If

                                Dim orderUpdated As Boolean = False

                                ' المقارنة بين العناصر السابقة والجديدة
                                If previousItems.Count <> currentItemsNew.Count Then
                                    orderUpdated = True
                                Else
                                    For Each kvp In currentItemsNew
                                        If Not previousItems.ContainsKey(kvp.Key) OrElse previousItems(kvp.Key) <> kvp.Value Then
                                            orderUpdated = True
                                            Exit For
                                        End If
                                    Next
                                End If

                                ' إذا كانت هناك تحديثات
                                If orderUpdated Then
                                    ' The grid is rebuilt from scratch: current items first in
                                    ' dictionary order, then the removed items after them.
                                    CleaingDataGridView(dgv)

                                    ' إضافة العناصر ولون الخلايا مع التدفق
                                    For Each kvp In currentItemsNew
                                        Dim productDesc As String = kvp.Key
                                        Dim qty As Integer = kvp.Value

                                        ' إضافة الصف
                                        Dim rowIndex As Integer = dgv.Rows.Add(productDesc, qty)

                                        ' ضبط التدفق للخلية
                                        With dgv.Rows(rowIndex).Cells(0)
                                            .Style.WrapMode = DataGridViewTriState.True
                                            .Style.Alignment = DataGridViewContentAlignment.TopLeft
                                        End With

                                        ' تحديد لون الخلايا التي تم تغيير الكمية فيها
                                        If previousItems.ContainsKey(kvp.Key) Then
                                            If previousItems(kvp.Key) <> qty Then
                                                dgv.Rows(rowIndex).DefaultCellStyle.BackColor = Color.LightYellow
                                            End If
                                        Else
                                            dgv.Rows(rowIndex).DefaultCellStyle.BackColor = Color.LightYellow
                                        End If
                                    Next

                                    ' إظهار العناصر المحذوفة
                                    For Each kvp In previousItems
                                        If Not currentItemsNew.ContainsKey(kvp.Key) Then
                                            Dim rowIndex As Integer = dgv.Rows.Add(kvp.Key, kvp.Value)

                                            ' حالة العناصر المحذوفة
                                            With dgv.Rows(rowIndex)
                                                .DefaultCellStyle.BackColor = Color.MistyRose
                                                .DefaultCellStyle.Font = New Font(dgv.Font, FontStyle.Strikeout)
                                                .Cells(0).Style.WrapMode = DataGridViewTriState.True
                                                .Cells(0).Style.Alignment = DataGridViewContentAlignment.TopLeft
                                            End With
                                        End If
                                    Next

                                    dgv.ClearSelection()
                                    AdjustRowHeight(dgv) ' استدعاء دالة ضبط ارتفاع الصفوف بعد التعديلات
                                    ' The point-name label turns red to flag that this order
                                    ' changed after it was first shown.
                                    HighlightPointNameLabel(existingPanel)
                                End If

                                ' تحديث العناصر السابقة
                                If previousOrderItems.ContainsKey(OrderKey) Then
                                    previousOrderItems(OrderKey) = currentItemsNew
                                Else
                                    previousOrderItems.Add(OrderKey, currentItemsNew)
                                End If
                            End If
                        Next
                    Else
                        ' إنشاء لوحة جديدة إذا لم يكن هناك لوحة قائمة
                        Try
                            ' The ids must be set before DealingWithOrders, which reads them for
                            ' the point-name lookup.
                            Get_InfoBasicForOrder(OrderId, Source)
                            DealingWithOrders(Source)
                        Catch ex As Exception

                        End Try

                        ' تخزين العناصر الحالية في `previousOrderItems` لتتبع التحديثات في المستقبل
                        Dim currentItemsNew As New Dictionary(Of String, Integer)
                        For Each innerRow As DataRow In dtTable.Rows
                            Dim productDesc As String = innerRow("Ptoducts_Desc").ToString().Replace(" - ", Environment.NewLine)
                            Dim qty As Integer = Convert.ToInt32(innerRow("Qty"))
                            currentItemsNew(productDesc) = If(currentItemsNew.ContainsKey(productDesc), currentItemsNew(productDesc), 0) + qty
                        Next
                        ' Stored even if showing the panel failed. A later poll still finds no
                        ' panel for the order and tries again through DealingWithOrders.
                        previousOrderItems(OrderKey) = currentItemsNew
                    End If
                Next
                ' إذا لزم التنظيف
                CleaningDataTable(dtTable)

            Catch ex As Exception
                Debug.Print(ex.Message)
            End Try
        End SyncLock
    End Sub
    ''' <summary>
    ''' Finds the first label with TabIndex 2 in the panel's inner panels, the one FillOrderInPanel
    ''' fills with the point name, and paints it red.
    ''' </summary>
    Private Sub HighlightPointNameLabel(ByRef pnl As Panel)
        For Each item As Control In pnl.Controls
            If TypeOf item Is Panel Then
                For Each subItem As Control In item.Controls
                    If TypeOf subItem Is Label Then
                        Dim lbl As Label = CType(subItem, Label)
                        If lbl.TabIndex = 2 Then ' الكائن المستهدف باستخدام Tab Index
                            lbl.BackColor = Color.Red ' لون خلفية مميز للكائن المستهدف
                            Exit Sub ' توقف عن البحث بعد العثور على الكائن المستهدف
                        End If
                    End If
                Next
            End If
        Next
    End Sub


    ' دالة مساعدة للبحث عن لوحة بناءً على OrderNo
    Private Function FindPanelByOrderNo(orderNo As Integer, orderType As String) As Panel
        ' Returns the first matching visible panel, or Nothing; FillScreenOrders treats Nothing as
        ' a new order to be placed in a free panel.
        For Each ctrl As Control In tableLayout.Controls
            If TypeOf ctrl Is Panel Then
                Dim pnl As Panel = CType(ctrl, Panel)
                If pnl.Visible Then
                    For Each subCtrl As Control In pnl.Controls
                        If TypeOf subCtrl Is Panel Then
                            For Each panelCtrl As Control In subCtrl.Controls
                                If TypeOf panelCtrl Is Label AndAlso panelCtrl.TabIndex = 3 Then
                                    ' The order-number label must hold digits here, since CInt
                                    ' throws on other text. Only visible panels are searched, so a
                                    ' hidden panel whose label still shows an old number never
                                    ' matches. The order-type label (TabIndex 0) beside it must
                                    ' show the same type.
                                    If CInt(panelCtrl.Text) = orderNo AndAlso subCtrl.Controls.OfType(Of Label)().Any(Function(l) l.TabIndex = 0 AndAlso l.Text = orderType) Then
                                        Return pnl ' إرجاع اللوحة المطابقة
                                    End If
                                End If
                            Next
                        End If
                    Next
                End If
            End If
        Next
        Return Nothing
    End Function


    Private Sub UpdateOrderInScreensTransactions(Id As Integer, OrderStatus As String, destinationUpdate As String)
        Update_ScreenTransaction(Id, OrderStatus, destinationUpdate)
    End Sub
    ''' <summary>
    ''' Maps the type label's text to the column that the status update keys on: Takeway gives
    ''' Invoice_No, and any other text, an empty label included, gives Table_No.
    ''' </summary>
    Private Function Get_DestinationUpdate(lblOrderType As String) As String
        Dim destInUpdate As String = ""
        If lblOrderType = enOrdersType.Takeway.ToString Then
            destInUpdate = "Invoice_No"
        Else
            destInUpdate = "Table_No"
        End If
        Return destInUpdate
    End Function
    ''' <summary>
    ''' Completes the order in panel 1. The grid is cleared and the timer stopped and reset first.
    ''' The panel must be hidden before ShiftPanel, which packs only visible panels. The labels keep
    ''' their text after hiding, and the update and print calls still read it. Table orders also
    ''' read the point id and notes for the report; screen orders print with point id 0 and empty
    ''' notes.
    ''' </summary>
    Private Sub btnComplete_1_Click(sender As Object, e As EventArgs) Handles btnComplete_1.Click
        Dim destInUpdate As String = ""
        CleaingDataGridView(dgvOrders_1)
        StopTimer(TimerOrder_1)
        counterTimer1 = 0
        HidePanel(OrderPanel_1)
        ShiftPanel()
        destInUpdate = Get_DestinationUpdate(lblOrderType_1.Text)
        ' The order-number text is converted to Integer for the Id, so the label must hold digits.
        UpdateOrderInScreensTransactions(lblOrderNo_1.Text, A_SharedClass.enOrderStatus.CompleteWithoutPayment.ToString, destInUpdate)
        Dim dt As DataTable
        Dim PointId As Integer = 0
        Dim notes As String = ""
        If destInUpdate = "Table_No" Then
            dt = Get_InfoOrder(lblOrderNo_1.Text)
            PointId = dt.Rows(0).Item("Point_Id")
            notes = IIf(Not IsDBNull(dt.Rows(0).Item("Notes")), dt.Rows(0).Item("Notes"), "")
        End If
        ' Print Kitchen Report 
        If arrSetting(9) = 1 Then
            ' Runs only when setting 9 equals 1.
            PrintCrystalReport.PrintKitchenReportFromScreenOrder(CInt(lblOrderNo_1.Text), lblOrderType_1.Text, lblPointName_1.Text, PointId, notes)
        End If
        'End Print Kitchen Report
        CounterOrders -= 1
    End Sub
    Private Function Get_InfoOrder(lblOrderId As String) As DataTable
        Dim dtOrder As DataTable = ScreenTransactions.Get_InfoOrder(lblOrderId)
        Return dtOrder
    End Function
    ''' <summary>
    ''' Same steps as panel 1, but the lookup and printing run inside Try. A failure there is
    ''' printed to the debug output, and CounterOrders is then left unchanged.
    ''' </summary>
    Private Sub btnComplete_2_Click(sender As Object, e As EventArgs) Handles btnComplete_2.Click
        Dim destInUpdate As String = ""
        CleaingDataGridView(dgvOrders_2)
        StopTimer(TimerOrder_2)
        counterTimer2 = 0
        HidePanel(OrderPanel_2)
        ShiftPanel()
        destInUpdate = Get_DestinationUpdate(lblOrderType_2.Text)
        UpdateOrderInScreensTransactions(lblOrderNo_2.Text, A_SharedClass.enOrderStatus.CompleteWithoutPayment.ToString, destInUpdate)
        'Print Kitchen Report
        Try
            Dim dt As DataTable
            Dim PointId As Integer = 0
            Dim notes As String = ""
            If destInUpdate = "Table_No" Then
                dt = Get_InfoOrder(lblOrderNo_2.Text)
                PointId = dt.Rows(0).Item("Point_Id")
                notes = IIf(Not IsDBNull(dt.Rows(0).Item("Notes")), dt.Rows(0).Item("Notes"), "")
            End If
            ' Print Kitchen Report 
            If arrSetting(9) = 1 Then
                PrintCrystalReport.PrintKitchenReportFromScreenOrder(CInt(lblOrderNo_2.Text), lblOrderType_2.Text, lblPointName_2.Text, PointId, notes)
            End If
            'End Print Kitchen Report
            CounterOrders -= 1
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as panel 1, applied to panel 3's grid, timer, counter and labels.
    ''' </summary>
    Private Sub btnComplete_3_Click(sender As Object, e As EventArgs) Handles btnComplete_3.Click
        Dim destInUpdate As String = ""
        CleaingDataGridView(dgvOrders_3)
        StopTimer(TimerOrder_3)
        counterTimer3 = 0
        HidePanel(OrderPanel_3)
        ShiftPanel()
        destInUpdate = Get_DestinationUpdate(lblOrderType_3.Text)
        UpdateOrderInScreensTransactions(lblOrderNo_3.Text, A_SharedClass.enOrderStatus.CompleteWithoutPayment.ToString, destInUpdate)
        Dim dt As DataTable
        Dim PointId As Integer = 0
        Dim notes As String = ""
        If destInUpdate = "Table_No" Then
            dt = Get_InfoOrder(lblOrderNo_3.Text)
            PointId = dt.Rows(0).Item("Point_Id")
            notes = IIf(Not IsDBNull(dt.Rows(0).Item("Notes")), dt.Rows(0).Item("Notes"), "")
        End If
        ' Print Kitchen Report 
        If arrSetting(9) = 1 Then
            PrintCrystalReport.PrintKitchenReportFromScreenOrder(CInt(lblOrderNo_3.Text), lblOrderType_3.Text, lblPointName_3.Text, PointId, notes)
        End If
        'End Print Kitchen Report
        CounterOrders -= 1
    End Sub
    ''' <summary>
    ''' Same steps as panel 1, applied to panel 4's grid, timer, counter and labels.
    ''' </summary>
    Private Sub btnComplete_4_Click(sender As Object, e As EventArgs) Handles btnComplete_4.Click
        Dim destInUpdate As String = ""
        CleaingDataGridView(dgvOrders_4)
        StopTimer(TimerOrder_4)
        counterTimer4 = 0
        HidePanel(OrderPanel_4)
        ShiftPanel()
        destInUpdate = Get_DestinationUpdate(lblOrderType_4.Text)
        UpdateOrderInScreensTransactions(lblOrderNo_4.Text, A_SharedClass.enOrderStatus.CompleteWithoutPayment.ToString, destInUpdate)
        Dim dt As DataTable
        Dim PointId As Integer = 0
        Dim notes As String = ""
        If destInUpdate = "Table_No" Then
            dt = Get_InfoOrder(lblOrderNo_4.Text)
            PointId = dt.Rows(0).Item("Point_Id")
            notes = IIf(Not IsDBNull(dt.Rows(0).Item("Notes")), dt.Rows(0).Item("Notes"), "")
        End If
        ' Print Kitchen Report 
        If arrSetting(9) = 1 Then
            PrintCrystalReport.PrintKitchenReportFromScreenOrder(CInt(lblOrderNo_4.Text), lblOrderType_4.Text, lblPointName_4.Text, PointId, notes)
        End If
        'End Print Kitchen Report
        CounterOrders -= 1
    End Sub
    ''' <summary>
    ''' Same steps as panel 1, applied to panel 5's grid, timer, counter and labels.
    ''' </summary>
    Private Sub btnComplete_5_Click(sender As Object, e As EventArgs) Handles btnComplete_5.Click
        Dim destInUpdate As String = ""
        CleaingDataGridView(dgvOrders_5)
        StopTimer(TimerOrder_5)
        counterTimer5 = 0
        HidePanel(OrderPanel_5)
        ShiftPanel()
        destInUpdate = Get_DestinationUpdate(lblOrderType_5.Text)
        UpdateOrderInScreensTransactions(lblOrderNo_5.Text, A_SharedClass.enOrderStatus.CompleteWithoutPayment.ToString, destInUpdate)
        Dim dt As DataTable
        Dim PointId As Integer = 0
        Dim notes As String = ""
        If destInUpdate = "Table_No" Then
            dt = Get_InfoOrder(lblOrderNo_5.Text)
            PointId = dt.Rows(0).Item("Point_Id")
            notes = IIf(Not IsDBNull(dt.Rows(0).Item("Notes")), dt.Rows(0).Item("Notes"), "")
        End If
        ' Print Kitchen Report 
        If arrSetting(9) = 1 Then
            PrintCrystalReport.PrintKitchenReportFromScreenOrder(CInt(lblOrderNo_5.Text), lblOrderType_5.Text, lblPointName_5.Text, PointId, notes)
        End If
        'End Print Kitchen Report
        CounterOrders -= 1
    End Sub
    ''' <summary>
    ''' Counts one tick on the field passed ByRef and shows the total as minutes and seconds,
    ''' treating each tick as a second. For example, a counter of 124 becomes 125 and shows "02:05".
    ''' Minutes are not capped, so 6000 ticks show "100:00".
    ''' </summary>
    Private Sub UpdateTimer(ByRef counter As Integer, ByRef lblTimer As Label)
        counter += 1
        Dim minutes As Integer = counter \ 60
        Dim seconds As Integer = counter Mod 60
        lblTimer.Text = minutes.ToString("00") & ":" & seconds.ToString("00")
    End Sub
    ''' <summary>
    ''' Each panel's timer advances only its own counter and label.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles TimerOrder_1.Tick
        UpdateTimer(counterTimer1, lblOrderTimer_1)
    End Sub
    Private Sub TimerOrder_2_Tick(sender As Object, e As EventArgs) Handles TimerOrder_2.Tick
        UpdateTimer(counterTimer2, lblOrderTimer_2)
    End Sub
    Private Sub TimerOrder_3_Tick(sender As Object, e As EventArgs) Handles TimerOrder_3.Tick
        UpdateTimer(counterTimer3, lblOrderTimer_3)
    End Sub
    Private Sub TimerOrder_4_Tick(sender As Object, e As EventArgs) Handles TimerOrder_4.Tick
        UpdateTimer(counterTimer4, lblOrderTimer_4)
    End Sub
    Private Sub TimerOrder_5_Tick(sender As Object, e As EventArgs) Handles TimerOrder_5.Tick
        UpdateTimer(counterTimer5, lblOrderTimer_5)
    End Sub

    ''' <summary>
    ''' Takeway gives dark red and DriveThru gives green. Any other text leaves the colour
    ''' unchanged, so a label keeps its earlier colour in that case.
    ''' </summary>
    Private Sub UpdateBackgroundLabel(ByRef lblName As Label)
        If lblName.Text = enOrdersType.Takeway.ToString Then
            lblName.BackColor = Color.DarkRed
        ElseIf lblName.Text = enOrdersType.DriveThru.ToString Then
            lblName.BackColor = Color.Green
        End If
    End Sub

    ''' <summary>
    ''' Each type label recolours itself whenever FillOrderInPanel changes its text.
    ''' </summary>
    Private Sub lblOrderType_1_TextChanged(sender As Object, e As EventArgs) Handles lblOrderType_1.TextChanged
        UpdateBackgroundLabel(lblOrderType_1)
    End Sub
    Private Sub lblOrderType_2_TextChanged(sender As Object, e As EventArgs) Handles lblOrderType_2.TextChanged
        UpdateBackgroundLabel(lblOrderType_2)
    End Sub
    Private Sub lblOrderType_3_TextChanged(sender As Object, e As EventArgs) Handles lblOrderType_3.TextChanged
        UpdateBackgroundLabel(lblOrderType_3)
    End Sub
    Private Sub lblOrderType_4_TextChanged(sender As Object, e As EventArgs) Handles lblOrderType_4.TextChanged
        UpdateBackgroundLabel(lblOrderType_4)
    End Sub

    Private Sub lblOrderType_5_TextChanged(sender As Object, e As EventArgs) Handles lblOrderType_5.TextChanged
        UpdateBackgroundLabel(lblOrderType_5)
    End Sub
#Region "BackGroundWork"
    ''' <summary>
    ''' Polls on the worker thread until the form closes. The database read runs here, while grid
    ''' and panel work runs on the UI thread through SafeUI, which blocks this thread until that
    ''' work finishes. Any exception in a poll is printed, and the loop carries on after the sleep.
    ''' </summary>
    Private Sub bgWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgWorker.DoWork
        ' Both flags are checked only between polls, so after closing starts the loop can still
        ' finish a poll and wait out the five-second sleep.
        While keepRunning AndAlso Not bgWorker.CancellationPending
            Try
                ' قراءة البيانات من قاعدة البيانات
                ReadOrderFromScreensTransaction()

                ' تحديث واجهة المستخدم بشكل آمن
                If dtTransactions.Rows.Count > 0 Then
                    SafeUI(Sub() FillScreenOrders())
                End If

                ' تحديث قاعدة البيانات
                If dtTransactions.Rows.Count = 5 Then
                    SafeUI(Sub()
                               DistinctionOrderUpLoadedToScreenInDatabase()
                               CleaningDataTable(dtTransactions)
                           End Sub)
                End If
            Catch ex As Exception
                Debug.Print("خطأ أثناء تحديث الطلبات: " & ex.Message)
            End Try

            ' فترة التوقف قبل التحديث التالي
            System.Threading.Thread.Sleep(5000) ' 5 ثوانٍ
        End While
    End Sub

    ' دالة مساعدة لتنفيذ الكود بشكل آمن عند العمل مع الواجهة
    Private Sub SafeUI(actionToRun As Action)
        ' Invoke runs the action on the thread that owns the form and waits for it to finish. When
        ' the caller is already on that thread, the action runs directly.
        If Me.InvokeRequired Then
            Me.Invoke(actionToRun)
        Else
            actionToRun()
        End If
    End Sub
#End Region
#Region "Close Form"
    ''' <summary>
    ''' Only Takeway and DriveThru are written to the panels. Their names are the label texts
    ''' compared by FindPanelByOrderNo, Get_DestinationUpdate and UpdateBackgroundLabel, so renaming
    ''' a member changes what those comparisons match.
    ''' </summary>
    Enum enOrdersType
        Takeway = 1
        DriveThru = 2
        Delivery = 3
        API = 4
    End Enum
    ''' <summary>
    ''' DealingWithOrders fills OrderType, PointName and OrderNo, which FillOrderInPanel then writes
    ''' to the panel labels.
    ''' </summary>
    Structure stOrderInfo
        Public dtOrder As DataTable
        Public OrderType As String
        Public PointName As String
        Public Point_id As String
        Public OrderNo As Integer
        Public HoldNo As Integer
    End Structure
    ''' <summary>
    ''' Records in the user settings that the screen was closed by the user and stores white in
    ''' AlterColorBtnRunScreenOrder, saving both together.
    ''' </summary>
    Private Sub frm_OrderSecreen3_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        CheckOrdersBeforeClose()
        With My.Settings
            .ClosedScreenOrdersFromUser = True
            .AlterColorBtnRunScreenOrder = Color.White
            .Save()
        End With
    End Sub
    Private Sub UpdateUploadScreen(Id As Integer, Status As Boolean, destinationUpdate As String)
        Update_ScreenTransactionUpload(Id, Status, destinationUpdate)
    End Sub
    Private Sub CheckOrdersBeforeClose()
        Dim OrderType As String
        Dim PointName As String
        Dim OrderNo As String
        For Each Item As Control In tableLayout.Controls
            If TypeOf Item Is Panel Then
                Dim Pnl As Panel = CType(Item, Panel)
                If Pnl.Visible Then
                    For Each IItem As Control In Pnl.Controls
                        If TypeOf IItem Is Panel Then
                            Dim _Pnl As Panel = CType(IItem, Panel)
                            For Each _Item As Control In _Pnl.Controls
                                If TypeOf _Item Is Label Then
                                    Select Case _Item.TabIndex
                                        Case 0
                                            OrderType = _Item.Text
                                        Case 2
                                        Case 3
                                            OrderNo = _Item.Text
                                    End Select
                                End If
                            Next
                        End If
                    Next
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Clearing keepRunning and requesting cancellation both end the worker loop at its next check.
    ''' FormClosing runs before FormClosed, and the worker is not waited for here.
    ''' </summary>
    Private Sub frm_OrderSecreen3_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        keepRunning = False
        If bgWorker.IsBusy Then
            bgWorker.CancelAsync()
        End If
    End Sub
#End Region

End Class
