' Lists branch sales points with their SQL Server connection details in a grid and, when asked,
' sends selected kinds of data to each checked branch on a BackgroundWorker thread. The Load
' handler adds one grid row per branch record, including a connection string built from that
' record's instance, password and database name. The update button starts the worker, whose loop
' walks the grid, tests each checked branch's connection and then runs one UpdateBranchs call per
' ticked data checkbox, stopping the whole run at the first call that returns 0. The worker writes
' to the progress bar and the grid only through the Set* helpers, which marshal onto the UI thread
' with Me.Invoke. The checkbox handlers keep the branch selection, the button's enabled state and
' the data selection in step.
Imports System.ComponentModel
Imports POSBuissnes

Public Class frm_BranchesUpdate
    Dim StoreNo As Integer = 1
    ''' <summary>
    ''' Callback type with an Integer argument; SetText, SetMaximum and SetInvalidateRow all reuse
    ''' it to call themselves again on the UI thread.
    ''' </summary>
    Delegate Sub SetTextCallBack(Text As Integer)
    ''' <summary>
    ''' Callback type with a Boolean argument, shared by SetVisable, SetEnabeld and SetRefresh.
    ''' </summary>
    Delegate Sub SetVisableCallBack(Text As Boolean)
    ''' <summary>
    ''' Matches SetCell's signature, so a cell write can be replayed on the UI thread with all three
    ''' arguments.
    ''' </summary>
    Delegate Sub SetCellCallBack(RowIndex As Integer, ColName As String, Value As Object)
    ''' <summary>
    ''' ChangeLayoutLanguage runs before InitializeComponent, so at that moment none of the designer
    ''' controls exist yet.
    ''' </summary>
    Public Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Runs after the form has closed and hands the form and its MDI parent to VisibleBtn.
    ''' </summary>
    Private Sub frmBranchesUpdate_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, MdiParent)
    End Sub
    Private Sub frmBranchesUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DtBranchsInformations As DataTable

        ' If loading the branch list throws, the handler returns at once. The grid stays empty and
        ' the ChangeLanguage calls at the end are skipped.
        Try
            ' The branch records are fetched for the current CompID.
            DtBranchsInformations = Branchs.GetBranchsInformationsToTransferPoint(CompID)
        Catch ex As Exception
            Exit Sub
        End Try
        If DtBranchsInformations.Rows.Count > 0 Then
            ' Each record adds a new row and then fills the last row, so the index always points
            ' at the row just added. A failure while filling one row is swallowed. That row stays
            ' in the grid with whatever cells were set before the failure, and the loop moves on.
            For index = 0 To DtBranchsInformations.Rows.Count - 1
                GV_TransferVouchers.Rows.Add()
                Try
                    ' The display name joins the branch name and the point name with two spaces.
                    ' It uses the Arabic columns when the interface is Arabic and the English ones
                    ' otherwise.
                    If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                        GV_TransferVouchers.Rows(GV_TransferVouchers.Rows.Count - 1).Cells("Col_BranchName").Value = DtBranchsInformations.Rows(index)("BranchNameAr").ToString + "  " + DtBranchsInformations.Rows(index)("Point_AName").ToString
                    Else
                        GV_TransferVouchers.Rows(GV_TransferVouchers.Rows.Count - 1).Cells("Col_BranchName").Value = DtBranchsInformations.Rows(index)("BranchNameEn").ToString + "  " + DtBranchsInformations.Rows(index)("Point_EName").ToString
                    End If

                    ' Builds the connection string from the record: InstanceName as the data
                    ' source, the stored Password, DataBaseName as the catalog, and a 45 second
                    ' connect timeout. For instance Srv1 and database Db1 it reads Data
                    ' Source=Srv1;...;Connect Timeout=45;Initial Catalog=Db1;. The worker later
                    ' passes this cell to the connection test.
                    GV_TransferVouchers.Rows(GV_TransferVouchers.Rows.Count - 1).Cells("CS").Value = "Data Source=" + DtBranchsInformations.Rows(index)("InstanceName").ToString + ";User Id=sa;" + "Password=" + DtBranchsInformations.Rows(index)("Password").ToString + ";Connect Timeout=45;Initial Catalog=" + DtBranchsInformations.Rows(index)("DataBaseName").ToString + ";"
                    GV_TransferVouchers.Rows(GV_TransferVouchers.Rows.Count - 1).Cells("Col_BranchNo").Value = DtBranchsInformations.Rows(index)("BranchNo").ToString
                    ' Database and instance names are stored in their own cells because every
                    ' update call takes them as separate arguments. Row 0's Col_DbName is also
                    ' passed as an argument for every branch.
                    GV_TransferVouchers.Rows(GV_TransferVouchers.Rows.Count - 1).Cells("Col_DbName").Value = DtBranchsInformations.Rows(index)("DataBaseName").ToString
                    GV_TransferVouchers.Rows(GV_TransferVouchers.Rows.Count - 1).Cells("Col_InstanceName").Value = DtBranchsInformations.Rows(index)("InstanceName").ToString
                Catch ex As Exception

                End Try
            Next
        End If
        ' Translation is applied only after a successful load, once the rows have been added.
        ChangeLanguage(Me)
        ChangeLanguageGrid(GV_TransferVouchers)
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Update.Click

        ' RunWorkerAsync throws if the worker is still running, so a click during a run is ignored
        ' instead.
        If BackgroundWorker1.IsBusy = False Then

            BackgroundWorker1.RunWorkerAsync()

        End If

    End Sub
    ''' <summary>
    ''' Every Set* helper follows the same pattern. When called off the UI thread, it wraps itself
    ''' in a delegate and calls Me.Invoke. That call blocks the worker until the UI thread has run
    ''' the same method again, where InvokeRequired is False and the control is changed directly.
    ''' </summary>
    Public Sub SetVisable(ByVal IsVisible As Boolean)
        If ProgressBar1.InvokeRequired Then
            Dim CallBack As New SetVisableCallBack(AddressOf SetVisable)
            Me.Invoke(CallBack, New Object() {IsVisible})
        Else

            ProgressBar1.Visible = IsVisible

        End If
    End Sub
    ''' <summary>
    ''' ProgressBar.Value must stay between the bar's Minimum and Maximum, otherwise the control
    ''' throws.
    ''' </summary>
    Public Sub SetText(ByVal IsValue As Integer)
        If ProgressBar1.InvokeRequired Then
            Dim CallBack As New SetTextCallBack(AddressOf SetText)
            Me.Invoke(CallBack, New Object() {IsValue})
        Else

            ProgressBar1.Value = IsValue

        End If
    End Sub
    Public Sub SetMaximum(ByVal Maximum As Integer)
        If ProgressBar1.InvokeRequired Then
            ' Reuses SetText's Integer callback type, since the signature is the same.
            Dim CallBack As New SetTextCallBack(AddressOf SetMaximum)
            Me.Invoke(CallBack, New Object() {Maximum})
        Else

            ProgressBar1.Maximum = Maximum

        End If
    End Sub
    Public Sub SetEnabeld(ByVal Enabeld As Boolean)
        If Btn_Update.InvokeRequired Then
            Dim CallBack As New SetVisableCallBack(AddressOf SetEnabeld)
            Me.Invoke(CallBack, New Object() {Enabeld})
        Else
            Btn_Update.Enabled = Enabeld
        End If
    End Sub
    ''' <summary>
    ''' The Boolean argument only satisfies the shared callback type. The grid is redrawn whatever
    ''' its value.
    ''' </summary>
    Public Sub SetRefresh(ByVal Enabeld As Boolean)
        If GV_TransferVouchers.InvokeRequired Then
            Dim CallBack As New SetVisableCallBack(AddressOf SetRefresh)
            Me.Invoke(CallBack, New Object() {Enabeld})
        Else
            GV_TransferVouchers.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Writes any object into a cell by column name. The worker uses it both for the status text
    ''' and for the picCol image.
    ''' </summary>
    Public Sub SetCell(ByVal RowIndex As Integer, ByVal ColName As String, ByVal Value As Object)
        If GV_TransferVouchers.InvokeRequired Then
            Dim CallBack As New SetCellCallBack(AddressOf SetCell)
            Me.Invoke(CallBack, New Object() {RowIndex, ColName, Value})
        Else
            GV_TransferVouchers.Rows(RowIndex).Cells(ColName).Value = Value
        End If
    End Sub
    ''' <summary>
    ''' Marks only the given row for repainting, whereas SetRefresh redraws the whole grid at once.
    ''' </summary>
    Public Sub SetInvalidateRow(ByVal RowIndex As Integer)
        If GV_TransferVouchers.InvokeRequired Then
            Dim CallBack As New SetTextCallBack(AddressOf SetInvalidateRow)
            Me.Invoke(CallBack, New Object() {RowIndex})
        Else
            GV_TransferVouchers.InvalidateRow(RowIndex)
        End If
    End Sub
    ''' <summary>
    ''' Handles rows from top to bottom on the worker thread. It reads the grid and the data
    ''' checkboxes directly and writes through the helpers. The bar is reset and hidden at the start
    ''' and again at the end.
    ''' </summary>
    Private Sub TransBranchWithbackground()
        SetText(0)
        Dim StatusId As Integer = 0
        SetVisable(False)
        ' This runs on the BackgroundWorker thread. It sets the progress bar and the grid through
        ' the Invoke helpers above, which reach the UI thread.
        For index = 0 To GV_TransferVouchers.Rows.Count - 1

            ' Only rows whose chkCol cell is True are handled. Unchecked rows keep their previous
            ' image and status.
            If (GV_TransferVouchers.Rows(index).Cells("chkCol").Value = True) Then
                ' The loader image marks the row as in progress, and SetRefresh makes it appear at
                ' once. A failing update leaves this image in place, because only the
                ' connection-failure path swaps it for the error image.
                SetCell(index, "picCol", My.Resources.loader_big_black)
                SetRefresh(True)
                Dim CS As String = GV_TransferVouchers.Rows(index).Cells("CS").Value
                ' The test takes the string built in the Load handler. If it returns False, the
                ' row gets the error image and message and the loop moves to the next row, so an
                ' unreachable branch does not stop the run.
                If TestConniction.TestSqlBranchConn(GV_TransferVouchers.Rows(index).Cells("CS").Value) Then
                    ' The data blocks run in a fixed order: quantities, main categories, sub
                    ' categories, products, alternative items, sales cards, flavors, offers,
                    ' customers, point cards, gift vouchers, users. Each call gets CompID, the
                    ' branch number, row 0's database name, then this row's instance and database
                    ' names.
                    If CB_UpdateQty.Checked Then
                        SetCell(index, "Col_StatusType", ChangeMessages("IsnowupdatedMultiStore"))
                        SetInvalidateRow(index)
                        Dim Count As Integer = UpdateBranchs.UpdateBranch_UpdateMultiStore(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        ' Count 0 is the only failure value. The row shows the failure message,
                        ' StatusId becomes 1, and Exit For ends the whole run, so the remaining
                        ' blocks for this branch and all later rows are skipped. Any other count,
                        ' negative ones included, counts as success.
                        If Count = 0 Then
                            SetCell(index, "Col_StatusType", ChangeMessages("Notransferofalldata"))
                            StatusId = 1
                            Exit For
                        Else
                            ' The success status is the message looked up under the key
                            ' loader_big_black. StatusId goes back to 0 after each success, so it
                            ' ends as 1 only when a run stops on a failure.
                            SetCell(index, "Col_StatusType", ChangeMessages("loader_big_black"))
                            StatusId = 0
                            SetInvalidateRow(index)
                        End If
                    End If

                    ' Main categories follow the same single-call pattern: one call, and a result
                    ' of 0 stops the run.
                    If CB_UpdateMainCat.Checked Then
                        SetCell(index, "Col_StatusType", ChangeMessages("IsnowupdatedMultiStore"))
                        SetInvalidateRow(index)
                        Dim Count As Integer = UpdateBranchs.UpdateBranch_UpdateMainCategory(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        If Count = 0 Then
                            SetCell(index, "Col_StatusType", ChangeMessages("Notransferofalldata"))
                            StatusId = 1
                            Exit For
                        Else
                            SetCell(index, "Col_StatusType", ChangeMessages("loader_big_black"))
                            StatusId = 0
                            SetInvalidateRow(index)
                        End If
                    End If

                    ' Sub categories are sent after main categories within the same branch, using
                    ' the same failure rule.
                    If CB_UpdateSubCat.Checked Then
                        SetCell(index, "Col_StatusType", ChangeMessages("IsnowupdatedMultiStore"))
                        SetInvalidateRow(index)
                        Dim Count As Integer = UpdateBranchs.UpdateBranch_UpdateSubCategory(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        If Count = 0 Then
                            SetCell(index, "Col_StatusType", ChangeMessages("Notransferofalldata"))
                            StatusId = 1
                            Exit For
                        Else
                            SetCell(index, "Col_StatusType", ChangeMessages("loader_big_black"))
                            StatusId = 0
                            SetInvalidateRow(index)
                        End If
                    End If

                    ' Products go through UpdateBranch itself, after both category blocks for this
                    ' branch.
                    If CB_UpdateProducts.Checked Then
                        SetCell(index, "Col_StatusType", ChangeMessages("IsnowupdatedMultiStore"))
                        SetInvalidateRow(index)
                        Dim Count As Integer = UpdateBranchs.UpdateBranch(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        If Count = 0 Then
                            SetCell(index, "Col_StatusType", ChangeMessages("Notransferofalldata"))
                            StatusId = 1
                            Exit For
                        Else
                            SetCell(index, "Col_StatusType", ChangeMessages("loader_big_black"))
                            StatusId = 0
                            SetInvalidateRow(index)
                        End If
                    End If
                    ' Alternative items use the same single call, and the same rule that 0 stops
                    ' the run.
                    If CB_UpdateAltratvItem.Checked Then
                        SetCell(index, "Col_StatusType", ChangeMessages("IsnowupdatedMultiStore"))
                        SetInvalidateRow(index)
                        Dim Count As Integer = UpdateBranchs.UpdateBranch_UpdateAltratvItem(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        If Count = 0 Then
                            SetCell(index, "Col_StatusType", ChangeMessages("Notransferofalldata"))
                            StatusId = 1
                            Exit For
                        Else
                            SetCell(index, "Col_StatusType", ChangeMessages("loader_big_black"))
                            StatusId = 0
                            SetInvalidateRow(index)
                        End If
                    End If

                    ' Sales cards are sent in one call with no follow-up call.
                    If CB_UpdateCreditCards.Checked Then
                        SetCell(index, "Col_StatusType", ChangeMessages("IsnowupdatedMultiStore"))
                        SetInvalidateRow(index)
                        Dim Count As Integer = UpdateBranchs.UpdateBranch_UpdateSalesCards(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        If Count = 0 Then
                            SetCell(index, "Col_StatusType", ChangeMessages("Notransferofalldata"))
                            StatusId = 1
                            Exit For
                        Else
                            SetCell(index, "Col_StatusType", ChangeMessages("loader_big_black"))
                            StatusId = 0
                            SetInvalidateRow(index)
                        End If
                    End If
                    ' Flavors are sent in one call with no follow-up call.
                    If CB_UpdateFlavors.Checked Then
                        SetCell(index, "Col_StatusType", ChangeMessages("IsnowupdatedMultiStore"))
                        SetInvalidateRow(index)
                        Dim Count As Integer = UpdateBranchs.UpdateBranch_UpdateFlavors(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        If Count = 0 Then
                            SetCell(index, "Col_StatusType", ChangeMessages("Notransferofalldata"))
                            StatusId = 1
                            Exit For
                        Else
                            SetCell(index, "Col_StatusType", ChangeMessages("loader_big_black"))
                            StatusId = 0
                            SetInvalidateRow(index)
                        End If
                    End If

                    If CB_UpdateOffers.Checked Then
                        SetCell(index, "Col_StatusType", ChangeMessages("IsnowupdatedMultiStore"))
                        SetInvalidateRow(index)
                        Dim Count As Integer = UpdateBranchs.UpdateBranch_UpdateOffer(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        ' The details call runs only when the offer call returned exactly 1.
                        ' Example: offers return 1 and details return 0, so the block fails and
                        ' the run stops. Offers return 3, so details are skipped and 3 counts as
                        ' success. Offers return 0, so details are skipped and the block fails.
                        If Count = 1 Then
                            Count = UpdateBranchs.UpdateBranch_UpdateOffersDetails(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        End If

                        If Count = 0 Then
                            SetCell(index, "Col_StatusType", ChangeMessages("Notransferofalldata"))
                            StatusId = 1
                            Exit For
                        Else
                            SetCell(index, "Col_StatusType", ChangeMessages("loader_big_black"))
                            StatusId = 0
                            SetInvalidateRow(index)
                        End If
                    End If
                    If CB_UpdateCustomer.Checked Then
                        SetCell(index, "Col_StatusType", ChangeMessages("IsnowupdatedMultiStore"))
                        SetInvalidateRow(index)
                        Dim Count As Integer = UpdateBranchs.UpdateBranch_UpdateCustomers(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        ' As with offers, the second call runs only after a return of exactly 1.
                        ' Here it is UpdateBranch_UpdateMultiStore, the same call the quantity
                        ' block makes, and its result decides success.
                        If Count = 1 Then
                            Count = UpdateBranchs.UpdateBranch_UpdateMultiStore(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        End If

                        If Count = 0 Then
                            SetCell(index, "Col_StatusType", ChangeMessages("Notransferofalldata"))
                            StatusId = 1
                            Exit For
                        Else
                            ' The customer, point card, gift voucher and users blocks do not call
                            ' SetInvalidateRow after success. The new status text appears on the next
                            ' repaint of the row.
                            SetCell(index, "Col_StatusType", ChangeMessages("loader_big_black"))
                            StatusId = 0
                        End If
                    End If
                    If CB_UpdatePointCard.Checked Then
                        SetCell(index, "Col_StatusType", ChangeMessages("IsnowupdatedMultiStore"))
                        SetInvalidateRow(index)
                        ' Point cards call UpdateBranch_UpdateMultiStore, then call it again with
                        ' identical arguments when the first call returned exactly 1. Only the
                        ' final Count is checked.
                        Dim Count As Integer = UpdateBranchs.UpdateBranch_UpdateMultiStore(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        If Count = 1 Then
                            Count = UpdateBranchs.UpdateBranch_UpdateMultiStore(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        End If

                        If Count = 0 Then
                            SetCell(index, "Col_StatusType", ChangeMessages("Notransferofalldata"))
                            StatusId = 1
                            Exit For
                        Else
                            SetCell(index, "Col_StatusType", ChangeMessages("loader_big_black"))
                            StatusId = 0
                        End If
                    End If
                    If CB_UpdateGiftVoucher.Checked Then
                        SetCell(index, "Col_StatusType", ChangeMessages("IsnowupdatedMultiStore"))
                        SetInvalidateRow(index)
                        ' Gift vouchers make a single call with no follow-up call.
                        Dim Count As Integer = UpdateBranchs.UpdateBranch_UpdateGiftVoucher(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)

                        If Count = 0 Then
                            SetCell(index, "Col_StatusType", ChangeMessages("Notransferofalldata"))
                            StatusId = 1
                            Exit For
                        Else
                            SetCell(index, "Col_StatusType", ChangeMessages("loader_big_black"))
                            StatusId = 0
                        End If
                    End If
                    If CB_UpdateUsers.Checked Then
                        SetCell(index, "Col_StatusType", ChangeMessages("IsnowupdatedMultiStore"))
                        SetInvalidateRow(index)
                        Dim Count As Integer = UpdateBranchs.UpdateBranch_UpdateUsers(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        ' Permissions are sent only when the user call returned exactly 1. In that
                        ' case the permissions result replaces Count and decides success.
                        If Count = 1 Then
                            Count = UpdateBranchs.UpdateBranch_UpdateUserPremissions(CompID, GV_TransferVouchers.Rows(index).Cells("Col_BranchNo").Value, GV_TransferVouchers.Rows(0).Cells("Col_DbName").Value, GV_TransferVouchers.Rows(index).Cells("Col_InstanceName").Value, GV_TransferVouchers.Rows(index).Cells("Col_DbName").Value)
                        End If

                        If Count = 0 Then
                            SetCell(index, "Col_StatusType", ChangeMessages("Notransferofalldata"))
                            StatusId = 1
                            Exit For
                        Else
                            SetCell(index, "Col_StatusType", ChangeMessages("loader_big_black"))
                            StatusId = 0
                        End If
                    End If
                Else

                    ' Connection failure: the loader image is replaced by the error image and the
                    ' row gets the no-contact message. Unlike an update failure, this does not end
                    ' the run.
                    SetCell(index, "picCol", My.Resources.Errors)
                    SetCell(index, "Col_StatusType", ChangeMessages("Nocontactwiththebranch"))
                    SetInvalidateRow(index)
                    Continue For
                End If
            End If

        Next
        ' Reached both when the loop finishes and after an Exit For. The bar is zeroed and hidden,
        ' and the button state is left as it was.
        SetText(0)
        SetVisable(False)
    End Sub
    Private Sub chkSelectAll_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB_SelectAllBranches.CheckedChanged
        ' With no rows nothing changes, not even the button. Each cell write raises
        ' CellValueChanged, so the button state is recomputed for every row before the last line
        ' sets it to match the checkbox.
        If GV_TransferVouchers.Rows.Count > 0 Then
            For index = 0 To GV_TransferVouchers.Rows.Count - 1
                GV_TransferVouchers.Rows(index).Cells("chkCol").Value = CB_SelectAllBranches.Checked
            Next
            Btn_Update.Enabled = CB_SelectAllBranches.Checked
        End If
    End Sub

    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles GV_TransferVouchers.CellValueChanged

        ' The button ends up enabled exactly when at least one row's chkCol is True. This handler
        ' also fires for each cell the worker writes through SetCell, because those writes run on
        ' the UI thread, so every status update checks the selection again.
        SetEnabeld(False)
        For index = 0 To GV_TransferVouchers.Rows.Count - 1
            If (GV_TransferVouchers.Rows(index).Cells("chkCol").Value = True) Then
                SetEnabeld(True)
                Exit For
            End If
        Next
    End Sub
    Private Sub chkSelectAllUpdated_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB_SelectAllUpdated.CheckedChanged
        ' Sets ten data checkboxes together. CB_UpdateQty and CB_UpdateMainCat are not among them,
        ' so they keep their own state.
        CB_UpdateCreditCards.Checked = CB_SelectAllUpdated.Checked
        CB_UpdateCustomer.Checked = CB_SelectAllUpdated.Checked
        CB_UpdateFlavors.Checked = CB_SelectAllUpdated.Checked
        CB_UpdateGiftVoucher.Checked = CB_SelectAllUpdated.Checked
        CB_UpdateOffers.Checked = CB_SelectAllUpdated.Checked
        CB_UpdatePointCard.Checked = CB_SelectAllUpdated.Checked
        CB_UpdateProducts.Checked = CB_SelectAllUpdated.Checked
        CB_UpdateSubCat.Checked = CB_SelectAllUpdated.Checked
        CB_UpdateUsers.Checked = CB_SelectAllUpdated.Checked
        CB_UpdateAltratvItem.Checked = CB_SelectAllUpdated.Checked

    End Sub

    Private Sub chkUpdateProducts_CheckedChanged(sender As Object, e As EventArgs) Handles CB_UpdateProducts.CheckedChanged
        If CB_UpdateProducts.Checked Then
        Else
        End If
    End Sub

    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so anything TransBranchWithbackground writes to
    ''' controls has to go through the Set* helpers.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        TransBranchWithbackground()
    End Sub
End Class
