' Lists the orders dispatched with one driver and lets the cashier either return them all as
' delivered or release selected orders back to ready. The caller must set DriverID, DriverName and
' DriverTime before the form loads, since Load reads them to fill the grid and labels. Row picking
' is tracked by hand: CellMouseDown records clicked row indexes in Table1, and MouseClick toggles
' the selection of every recorded row.
Imports POSBuissnes

Public Class Frm_OutDispatch
    ''' <summary>
    ''' Defaults to -1 until the caller assigns it; every Invoice call on this form uses this value.
    ''' </summary>
    Public Property DriverID As Integer = -1
    Public Property DriverName As String = ""
    Public Property DriverTime As String = ""
    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    Dim IsLoad As Boolean = False
    Dim Table1 As DataTable
    Private Sub Frm_OutDispatch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguageDriver(Me)
        ChangeLanguageGrid(gvOrders)
        FillData()
        createTempTable()
        ' Clears the highlight that binding puts on the first row, so releasing orders needs an
        ' explicit pick.
        If gvOrders.Rows.Count > 0 Then
            gvOrders.Rows(0).Selected = False
        End If
        IsLoad = True
        lblCasheir.Text = UserName
    End Sub
    Public Sub FillData()
        Dim ObjInvoice As New Invoice()
        gvOrders.DataSource = ObjInvoice.Get_DispatchOutDriversByDriverID(DriverID)
        lblDriverName.Text = DriverName
        lblTime.Text = DriverTime
    End Sub

    Private Sub Btn_ReturnDelivary_Click(sender As Object, e As EventArgs) Handles btn_ReturnDelivary.Click
        ' Each row is reassigned to this driver and set to status 2. The driver is also made
        ' available inside the loop, so the call repeats once per row. An empty grid makes no
        ' updates and just closes the form.
        For r = 0 To gvOrders.Rows.Count - 1
            Dim Obj As New Invoice()
            Obj.UpdateDriverID(gvOrders.Rows(r).Cells("Col_OrderNo").Value, DriverID)
            Obj.UpdateDriverDispatch(gvOrders.Rows(r).Cells("Col_OrderNo").Value, Date.Now(), 2, DriverID, DriverName) 'Return Delivary
            Obj.UpdateDriversAvailable(DriverID, 1, False) ' Return driver to store
        Next
        Me.Close()
    End Sub

    Private Sub Btn_UnssignAll_Click(sender As Object, e As EventArgs) Handles btn_UnssignAll.Click
        ' Checks for a selected row before asking for a password, so the user gets no prompt when
        ' nothing is picked.
        Dim IsSelcted As Boolean = False
        For i = 0 To gvOrders.Rows.Count - 1
            If gvOrders.Rows(i).Selected = True Then
                IsSelcted = True
                Exit For
            End If
        Next
        If IsSelcted = False Then
            Exit Sub
        End If
        Using Frm = New frm_Password(False)
            Frm.ShowDialog()
            Dim Password As String = Frm.returnVlue
            Dim DT As New DataTable()
            ' The entered password is checked against the logged-in user; an empty result means it
            ' was wrong.
            DT = User.GetUserInformations_ByIDAndPassword(UserID, Password, CompID, LocalBranchNo).Tables(0)
            If DT.Rows.Count < 1 Then
                Console.Beep()
                Console.Beep()
                Console.Beep()
                ' The beeps always sound, but the text message shows only when
                ' DisplayMessagesMethod is 0 or 2.
                If DisplayMessagesMethod = 0 Or DisplayMessagesMethod = 2 Then
                    If InterfaceLanguage = InterfaceArabic Then
                        Using Frm_Msg As New frm_Msg("كلمة سر خاطئة  " & Environment.NewLine & "حاول مرة اخرى", False, 0)
                            Frm_Msg.ShowDialog()
                        End Using
                    Else
                        Using Frm_Msg As New frm_Msg("Password is incorrect" & Environment.NewLine & "Please try again", False, 0)
                            Frm_Msg.ShowDialog()
                        End Using
                    End If
                End If
                Exit Sub
            End If

            For r = 0 To gvOrders.Rows.Count - 1
                If gvOrders.Rows(r).Selected = True Then
                    Dim Obj As New Invoice()
                    Obj.UpdateDriverDispatch(gvOrders.Rows(r).Cells("Col_OrderNo").Value, Date.Now(), 0, DriverID, DriverName) '0 Ready to delivery
                End If
            Next
            ' The driver goes back to the store only when the status-0 lookup for this driver
            ' returns 0.
            If GetAllOrdersUpdated(DriverID) = 0 Then ' clear driver from Out panel and send it to store when all orders is out
                Dim Obj As New Invoice()
                Obj.UpdateDriversAvailable(DriverID, 1, False) ' Return driver to store
            End If
            Me.Close()
        End Using
    End Sub
    Public Function GetAllOrdersUpdated(DriverID As Integer) As Integer
        Dim Obj As New Invoice()
        Return Obj.Get_DispatchOutDriversByDriverIDandStatus(DriverID, 0)
    End Function

    Private Sub gvOrders_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles gvOrders.CellMouseDown

        ' Skips the first mouse-down after load and clears the flag, so later clicks are recorded.
        If IsLoad = True Then
            IsLoad = False
            Exit Sub
        End If
        If gvOrders.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' Stores the row index in the string column Name; MouseClick later reads it back as a row
        ' index.
        Table1.Rows.Add(gvOrders.CurrentRow.Index)
    End Sub
    Public Sub createTempTable()
        Table1 = New DataTable("Temp")
        Dim DC_Name As New DataColumn("Name")
        DC_Name.DataType = Type.GetType("System.String")
        Table1.Columns.Add(DC_Name)
    End Sub
    Dim IsLeav As Boolean = False
    Private Sub gvOrders_MouseClick(sender As Object, e As MouseEventArgs) Handles gvOrders.MouseClick
        If IsLeav = True Then
            Table1.Clear()
        End If
        For x = 0 To Table1.Rows.Count - 1
            ' Each recorded row flips between selected and unselected, including rows recorded on
            ' earlier clicks.
            If gvOrders.Rows(Table1.Rows(x).Item("Name")).Selected = True Then
                gvOrders.Rows(Table1.Rows(x).Item("Name")).Selected = False
            Else
                gvOrders.Rows(Table1.Rows(x).Item("Name")).Selected = True
            End If
        Next
        IsLeav = False
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Selects or clears every row to match the checkbox.
        For r = 0 To gvOrders.Rows.Count - 1
            gvOrders.Rows(r).Selected = CheckBox1.Checked
        Next
    End Sub
End Class
