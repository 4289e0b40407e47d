' Clears the current front-office order and polls the call-center queue. The delete-all handler
' first checks whether any line was already printed or the order is tied to a hold or reservation
' (nR_ID other than -1). If so, a hold-delete password is required: each line is logged, printed
' lines are zeroed, unprinted ones are dropped, the stored hold records are deleted and a hold
' report is printed. A fresh, unprinted order is cleared after a confirmation or the item-delete
' password instead. Both paths reset shared form state such as customer, price type, totals,
' points and the tax table. The call-center methods fill in a pending caller number for this
' extension and switch the call-center button image by comparing the pending order count with the
' value in the button's Tag.
Imports System.IO
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports QuaneTec.variables
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Object
Imports System.Security.Cryptography
Imports CrystalDecisions.ReportSource
Imports System.Media
Imports System.ComponentModel
Imports WebEye.Controls.WinForms.WebCameraControl
Imports POSDataAccess.DataAccess_POS
Imports System.Runtime.CompilerServices
Imports POSBuissnes
Imports Newtonsoft.Json
Imports System.Security.Cryptography.X509Certificates
Imports System.Web
Imports CrystalDecisions.CrystalReports.Engine.ExportOptions
Imports CrystalDecisions.Shared

Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the whole current order. In split/merge mode nothing happens except refocusing the
    ''' barcode box. HoldNumber is copied from nR_ID before anything resets nR_ID, because the
    ''' hold-item log, the invoice deletion and the report below all use it.
    ''' </summary>
    Private Sub btnAllDelete_Click(sender As Object, e As System.EventArgs) Handles btn_DeleteAll.Click

        If IsSplitAndMarge = False Then
            ' This runs before the grid check, so it happens even when the grid is empty.
            DeletePreMasterInvoice()

            Try
                HoldNumber = nR_ID
                ' With an empty grid the whole deletion block is skipped, and only the trailing
                ' resets and held-table handling run.
                If nformationOFOrdersGV.Rows.Count > 0 Then
                    'if and all rows in datatable IF ANY NumberOfPrint not equal DBNULL then do not delete any item without password
                    Dim AllowDelete As Boolean = True
                    ' One printed row (a non-null NumberOfPrint) is enough to block the
                    ' unprotected path; rows with NumberOfPrint {Null, 1, Null} give AllowDelete =
                    ' False.
                    For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1 Step 1
                        If dtsAllTable.Tables(0).Rows(i)("NumberOfPrint").Equals(DBNull.Value) = False Then
                            AllowDelete = False ' if number os print not null this mean row is print so he is not allowed to delete by normal user without password
                        End If
                    Next
                    ' The protected path is taken for printed orders and for any order tied to a
                    ' hold or reservation, even if nothing was printed. It always ends in Exit
                    ' Sub, so the UI resets, customer display update and final focus further down
                    ' are skipped on this path.
                    If AllowDelete = False OrElse nR_ID <> -1 Then
                        Using PASSW As New frm_Password(False)
                            PASSW.ShowDialog()
                            Dim UserPassw As String = PASSW.returnVlue.ToString()
                            ' CR and LF are stripped separately, so any mix of line-break
                            ' characters in the entry is removed.
                            If UserPassw.Contains(vbCrLf) Then
                                UserPassw = UserPassw.Replace(vbCr, "").Replace(vbLf, "")
                            End If
                            ' An empty entry leaves the order untouched and shows no warning.
                            If UserPassw = "" Then
                                Exit Sub
                            End If

                            ' Either the global hold-delete password or the per-user one is
                            ' accepted.
                            If UserPassw = DeleteHoldPassword Or UserPassw = DeleteHoldPasswordOfUser Then
                                For i As Integer = 0 To nformationOFOrdersGV.Rows.Count - 1 Step 1
                                    ' Every grid line is logged as a deleted hold item before
                                    ' anything is removed. The user name comes from column 1 of
                                    ' the first row of the user lookup, which is repeated for each
                                    ' line.
                                    DeleteHoldItem.AddDeleteItemHold(HoldNumber, _
                                                    User.GetUserInformations_ByID(My.Settings.UserId, LocalBranchNo, CompID).Tables(0).Rows(0)(1).ToString, _
                                                        nformationOFOrdersGV.Rows(i).Cells("Barcodee").Value, _
                                                         nformationOFOrdersGV.Rows(i).Cells("Col_Column1").Value, Date.Now, nformationOFOrdersGV.Rows(i).Cells("Col_Qty").Value, 0)
                                Next
                                ' Printed lines are kept but set to quantity 0, so the hold report
                                ' printed below still lists them with zero quantity.
                                For i = 0 To dtsAllTable.Tables(0).Rows.Count - 1 Step 1
                                    If dtsAllTable.Tables(0).Rows(i)("NumberOfPrint").Equals(DBNull.Value) = False Then
                                        dtsAllTable.Tables(0).Rows(i)("Quantity") = 0
                                    End If
                                Next
                                Dim j As Integer
                                If dtsAllTable.Tables(0).Rows.Count > 0 Then
                                    ' The loop runs backwards because DataRow.Delete on a newly
                                    ' added row removes it from the collection at once, which
                                    ' would shift the indices of a forward loop. Only unprinted
                                    ' rows are deleted.
                                    For j = dtsAllTable.Tables(0).Rows.Count - 1 To 0 Step -1
                                        If dtsAllTable.Tables(0).Rows(j)("NumberOfPrint").Equals(DBNull.Value) = True Then
                                            dtsAllTable.Tables(0).Rows(j).Delete()
                                        End If
                                    Next
                                End If
                                Dim Oinvoice As New Invoice
                                ' For time-counter restaurants the report parameters are filled
                                ' from the reservation before the reservation is cleared; the same
                                ' clear is repeated later on this path.
                                If (TypeOfSystemIsRestaurant = WithTimeCounter) Then
                                    Dim dt As DataTable = ReservationTables.Get_ReservationTableInformation(nR_ID)
                                    If dt.Rows.Count > 0 Then
                                        PrintCrystalReport.SetTheParameterForInternalCrystalReportsWithTime(dt.Rows(0).Item("C_Name"), dt.Rows(0).Item("R_TableNumber"), dt.Rows(0).Item("R_Name"), nR_ID)
                                    End If
                                    'Delete table from Reservation table
                                    ReservationTables.Update_ReservationTableData(nR_ID, 0, False, "", "")
                                End If
                                'Delete Hold Invoice from Master And detail and Temp table       
                                Oinvoice.DeleteTable(HoldNumber, LocalBranchNo, CompID, CallChBox.Checked)
                                'delete temp invoice
                                Oinvoice.DeleteTempTableOrders(nR_ID)
                                ' The maintenance report is used when LetterInTheHold equals this
                                ' Arabic literal, and the water report otherwise. Both receive the
                                ' table as modified above. A customer name is passed only when a
                                ' customer other than the walk-in (value 1) is selected.
                                If LetterInTheHold = "صيانة" Then
                                    PrintCrystalReport.PrintHoldMaintenanceCrystalReport(dtsAllTable.Tables(0), HoldNumber, IIf(cmdCustumerName.SelectedValue > 1, cmdCustumerName.Text, ""), _
                                                                      POSBuissnes.Invoice.GetMaxOrderNo(nR_ID), _
                                                                        LetterInTheHold, WaterID, TabelSetNo, CompID, LocalBranchNo)
                                Else
                                    PrintCrystalReport.PrintHoldWaterCrystalReport(dtsAllTable.Tables(0), HoldNumber, IIf(cmdCustumerName.SelectedValue > 1, cmdCustumerName.Text, ""), _
                                                                      POSBuissnes.Invoice.GetMaxOrderNo(nR_ID), _
                                                                        LetterInTheHold, WaterID, TabelSetNo, 0)
                                End If

                                ' The tables are cleared only after the report has been printed
                                ' from them.
                                POSBuissnes.clsShared.DataTableCleaning(dtsAllTable.Tables(0))
                                POSBuissnes.clsShared.DataTableCleaning(DtTax)

                                'remove payment by Ebt
                                CustEBT = False
                                DiscounPerc = 0
                                ' The tax total colour is restored from setting 74, an ARGB
                                ' integer stored as text.
                                lbl_TaxTotal.ForeColor = Color.FromArgb(arrSetting(74).ToString)
                                TaxTotalClick = False

                                ' Without a time counter, the hold is released by updating the
                                ' hold table status and visitor number. With a time counter, the
                                ' reservation row is cleared instead.
                                If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then

                                    oHold_Table.hHold_Number = HoldNumber
                                    oHold_Table.hHold_Status = False 'delete
                                    oHold_Table.hVisitorNo = -1  'delete
                                    oHold_Table.UserID = My.Settings.UserId
                                    oHold_Table.Update_Status_HoldTable(CompID, LocalBranchNo, BlackStart)
                                Else 'if type System Restaurant With time counter

                                    'If nR_ID Means current invoice without reservation table or current invoice for reservation table      
                                    If nR_ID <> -1 Then
                                        ' The close-table code is sent only when the reservation
                                        ' is marked as connected to a port and has a code; the
                                        ' flow continues the same way whatever OpenAndClosePort
                                        ' returns.
                                        dtReservationTableInformation = ReservationTables.Get_ReservationTableInformation(nR_ID)
                                        'Close port if close table is setting 
                                        'Check Is Connected to COM
                                        If dtReservationTableInformation.Rows(0)("R_IsConnectedToPort") = True Then
                                            If dtReservationTableInformation.Rows(0)("R_CodeCloseTable").Equals(DBNull.Value) = False Then
                                                'Check if the Port is open To Open it And Write The code And Close it
                                                If ReservationTables.OpenAndClosePort(dtReservationTableInformation.Rows(0)("R_CodeCloseTable")) = False Then
                                                End If
                                            End If
                                        End If
                                    End If
                                    'Delete table from Reservation table
                                    ReservationTables.Update_ReservationTableData(nR_ID, 0, False, "", "")

                                    dtReservationTableInformation.Dispose()
                                    nR_ID = -1
                                    CloseTable = False
                                    CardType = ""
                                    CustomerCardNo = ""
                                    CustomerPointCount = 0
                                    CustomerPointPayed = 0
                                    ReturnPointValue = 0
                                    ReturnInvoice = False
                                    AllowIncreaseQty = True
                                    If bSysIsAutoRepair = True Then
                                        itemOfGroupPNL.BackgroundImage = Nothing
                                        tbLastOdometer.Text = 0
                                        tbCurrentOdometer.Text = 0
                                        tbTraveledDistance.Text = 0
                                    End If

                                End If
                                MoneyRequired()
                                ' -1 means no hold or reservation is attached. The nR_ID check
                                ' after this block relies on that value.
                                HoldNumber = -1
                                nR_ID = -1
                                CloseTable = False
                                CardType = ""
                                CustomerCardNo = ""
                                CustomerPointCount = 0
                                CustomerPointPayed = 0
                                ReturnPointValue = 0
                                btn_Alart.Visible = False
                                ' Value 1 is the walk-in customer. Price type 1 is restored in
                                ' both the combo box and the TypePrice field so the two agree.
                                cmdCustumerName.SelectedValue = 1
                                cmbTypePrice.SelectedValue = 1
                                TypePrice = 1
                                cmdCustumerName.Enabled = True
                                ReturnInvoice = False
                                AllowIncreaseQty = True
                                btn_SplitTables.Visible = False
                                If bSysIsAutoRepair = True Then
                                    itemOfGroupPNL.BackgroundImage = Nothing
                                    tbLastOdometer.Text = 0
                                    tbCurrentOdometer.Text = 0
                                    tbTraveledDistance.Text = 0
                                End If

                                RefreshIpAdress()
                            ElseIf UserPassw <> "0" Then
                                PlayAudioMethod("IncorrectPassword.wav")
                                Console.Beep()
                                Console.Beep()
                                Console.Beep()
                                Dim frmIncorrectPassword As New frm_Msg(ChangeMessages("Incorrectpasswordpleasetryagain"), False, 0)
                                frmIncorrectPassword.ShowDialog()
                            End If
                            ' Exit Sub skips everything after the Using block, whether the
                            ' password matched or not.
                            PASSW.Dispose()
                            Exit Sub
                        End Using
                    End If

                    ' Reached only for orders with no printed lines and no hold or reservation,
                    ' since the protected case has already exited.
                    If AllowDelete = True Then
                        ' An empty PasswordDeleteItems setting means only a confirmation is asked;
                        ' otherwise the item-delete password must match.
                        If PasswordDeleteItems = "" Then

                            ' Cancel is the default button, so pressing Enter keeps the order.
                            ' Cancelling skips this reset, but the code after this If block still
                            ' runs.
                            If MessageBox.Show(ChangeMessages("Areyousureyouwanttodeleteallitems"), "Massage", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.OK Then

                                nformationOFOrdersGV.Columns("Column3").Visible = True
                                nformationOFOrdersGV.Columns("IsReplP1P2").Visible = False
                                nformationOFOrdersGV.Columns("IsReplP1P2").ReadOnly = True
                                dTotalPrice = 0
                                btn_Services.BackColor = Color.White
                                btn_SplitTables.Visible = False
                                btn_PrintProfoma.Visible = False

                                cmdCustumerName.SelectedValue = 1
                                cmbTypePrice.SelectedValue = 1
                                TypePrice = 1
                                cmdCustumerName.Enabled = True
                                ' Rows.Clear removes the rows outright rather than marking them
                                ' deleted.
                                dtsAllTable.Tables(0).Rows.Clear()
                                'remove payment by Ebt
                                CustEBT = False
                                DiscounPerc = 0

                                lbl_LastInvoiceValue.Visible = False
                                lbl_Change.Visible = False
                                lbl_ChangeValue.Visible = False
                                ReturnInvoice = False
                                AllowIncreaseQty = True
                                txt_Addresess.Text = ""
                                Txt_PhoneNo.Text = ""
                                nPointCardNumber = ""
                                ' In the Arabic interface the totals show plain zeros and the word
                                ' Total follows the amount; otherwise the currency is appended and
                                ' Total comes first.
                                If InterfaceLanguage = InterfaceArabic Then
                                    lblSubTotal.Text = "0.0"
                                    lblDISCUNTTOTAL.Text = "0.0"
                                    lblSERVICETOTAL.Text = "0.0"
                                    lblTAXTOTAL.Text = "0.0"
                                    btn_Total.Text = " 0.0   " & ChangeMessages("Total")
                                    InvoiceHold = False
                                Else
                                    lblSubTotal.Text = "0.0 " & MainCurrency
                                    lblDISCUNTTOTAL.Text = "0.0 " & MainCurrency
                                    lblSERVICETOTAL.Text = "0.0 " & MainCurrency
                                    lblTAXTOTAL.Text = "0.0 "

                                    btn_Total.Text = ChangeMessages("Total") & "   " & "00"
                                    InvoiceHold = False
                                End If

                                CB_SelectAll.Visible = False
                                btn_Alart.Visible = False
                                SelectedRowIndex = 1
                                POSBuissnes.clsShared.DataTableCleaning(dsInformastionserial2.Tables(0))
                                itemOfGroupPNL.BackgroundImage = Nothing
                                If bSysIsAutoRepair = True Then
                                    tbLastOdometer.Text = 0
                                    tbCurrentOdometer.Text = 0
                                    tbTraveledDistance.Text = 0
                                    InvoiceHold = False
                                End If
                                POSBuissnes.clsShared.DataTableCleaning(DtTax)
                                lbl_TaxTotal.ForeColor = Color.FromArgb(arrSetting(74).ToString)
                                TaxTotalClick = False
                            End If
                        Else
                            ' Unlike the hold path, there is no empty-entry check, so an empty
                            ' entry counts as a wrong password and shows the warning.
                            Using PASSW As New frm_Password(False)
                                PASSW.ShowDialog()
                                Dim UserPassw As String = PASSW.returnVlue.ToString()
                                If UserPassw.Contains(vbCrLf) Then
                                    UserPassw = UserPassw.Replace(vbCr, "").Replace(vbLf, "")
                                End If
                                If UserPassw = PasswordDeleteItems Then
                                    dTotalPrice = 0
                                    btn_Services.BackColor = Color.White
                                    btn_SplitTables.Visible = False
                                    btn_PrintProfoma.Visible = False
                                    cmdCustumerName.SelectedValue = 1
                                    cmbTypePrice.SelectedValue = 1
                                    TypePrice = 1
                                    cmdCustumerName.Enabled = True

                                    POSBuissnes.clsShared.DataTableCleaning(dtsAllTable.Tables(0))
                                    'remove payment by Ebt
                                    CustEBT = False
                                    DiscounPerc = 0

                                    lbl_LastInvoiceValue.Visible = False
                                    lbl_Change.Visible = False
                                    lbl_ChangeValue.Visible = False

                                    ReturnInvoice = False
                                    AllowIncreaseQty = True
                                    txt_Addresess.Text = ""
                                    Txt_PhoneNo.Text = ""
                                    nPointCardNumber = ""
                                    If InterfaceLanguage = InterfaceArabic Then
                                        lblSubTotal.Text = "0.0"
                                        lblDISCUNTTOTAL.Text = "0.0"
                                        lblSERVICETOTAL.Text = "0.0"
                                        lblTAXTOTAL.Text = "0.0"
                                        btn_Total.Text = " 0.0   " & ChangeMessages("Total")
                                        InvoiceHold = False
                                    Else
                                        lblSubTotal.Text = "0.0 " & MainCurrency
                                        lblDISCUNTTOTAL.Text = "0.0 " & MainCurrency
                                        lblSERVICETOTAL.Text = "0.0 " & MainCurrency
                                        lblTAXTOTAL.Text = "0.0 "

                                        btn_Total.Text = ChangeMessages("Total") & "   " & "00"
                                        InvoiceHold = False
                                    End If
                                    ' Only this password path also resets the scale reading and
                                    ' its colour.
                                    TxtScale.Text = "0.00"
                                    TxtScale.ForeColor = Color.Black
                                    ScaleWeight = 0.0

                                    btn_Alart.Visible = False
                                    SelectedRowIndex = 1
                                    RefreshIpAdress()
                                    DtTax.Rows.Clear()
                                    lbl_TaxTotal.ForeColor = Color.FromArgb(arrSetting(74).ToString)
                                    TaxTotalClick = False

                                Else
                                    PlayAudioMethod("IncorrectPassword.wav")
                                    Console.Beep()
                                    Console.Beep()
                                    Console.Beep()
                                    Dim frmIncorrectPassword As New frm_Msg(ChangeMessages("Incorrectpasswordpleasetryagain"), False, 0)
                                    frmIncorrectPassword.ShowDialog()
                                    ' A wrong password leaves the order as it was and returns
                                    ' before the display and panel resets below.
                                    Exit Sub
                                End If
                            End Using
                        End If
                    End If 'CheckIf Delete Hold no Problem IF THERE IS PrintData
                    ' Reached after both unprotected branches, including a cancelled confirmation.
                    ' The pole display is updated only when it is both enabled and connected.
                    If EnableCustomerDisplayCOM1 = True And ConnectBoard = True Then
                        SendTextToCOM()
                    End If
                    ProductNameOutlimitOfRequest = ""
                    itemOfGroupPNL.Controls.Clear()
                    lblNoOfItems.Text = "0"
                    lblCountOfItems.Text = "0"
                    lbl_ETB.Text = "0"
                    lbl_totalETB.Text = "0"
                End If
                ' deleteItmeHold is 1 only for the duration of the HoledTable call. Because the
                ' protected path exits earlier, nR_ID is still set here only when the grid was
                ' empty.
                deleteItmeHold = 1
                If nR_ID <> -1 Then
                    HoledTable(sender, e)
                End If
                deleteItmeHold = 0
                InvoiceHold = False
                tbBarCode.Focus()
                WaterID = 0
                TabelSetNo = 0
                btnPrintProfoma = 0
                itemOfGroupPNL.BackgroundImage = Nothing
                If bSysIsAutoRepair = True Then
                    tbLastOdometer.Text = 0
                    tbCurrentOdometer.Text = 0
                    tbTraveledDistance.Text = 0
                End If
                CB_SelectAll.Visible = False
                ' When settings 137 and 221 are both on, the point counters restart and the
                ' quantity counter takes CustCountOfPointsDeleteAll.
                If arrSetting(137) Then

                    If arrSetting(221) Then
                        Try
                            II = 0
                            PointCounter = 0
                            ParamCounterOfQty = CustCountOfPointsDeleteAll
                        Catch ex As Exception

                        End Try
                    End If

                End If
                cmdCustumerName.SelectedValue = 1 'walk in
                cmdCustumerName.Enabled = True
                nformationOFOrdersGV.Columns("Column3").Visible = True
                nformationOFOrdersGV.Columns("IsReplP1P2").Visible = False
                ' LineNo is the marker passed to WriteError in the handler below, so logged errors
                ' can be located.
                PrintCrystalReport.LineNo = 4443
                If DisplayCustomerScreen = True Then
                    ' With an empty order, the order-information screen is closed and the
                    ' advertising screen is shown if not already open. With rows left, for example
                    ' after a cancelled confirmation, the advertising form is always rebuilt: its
                    ' Background_Video worker is asked to cancel and the form is disposed before a
                    ' new one is shown. The order-information screen then gets the current rows
                    ' and totals.
                    If (dtsAllTable.Tables(0).Rows.Count = 0) Then
                        If IsNothing(ofrm_OrderInformation) = False Then
                            ofrm_OrderInformation.Close()
                            ofrm_OrderInformation = Nothing
                        End If
                        If (IsNothing(obj_DisplayADV) = True) Then
                            obj_DisplayADV = New Frm_DisplayADV(CompName, arrSetting(62), arrSetting(81), lblChangeText)

                            obj_DisplayADV.Show()

                        End If

                    Else
                        PrintCrystalReport.LineNo = 4443
                        If IsNothing(obj_DisplayADV) = False Then
                            obj_DisplayADV.Background_Video.CancelAsync()
                            obj_DisplayADV.Dispose()
                            obj_DisplayADV = Nothing
                        End If

                        If (IsNothing(obj_DisplayADV) = True) Then
                            obj_DisplayADV = New Frm_DisplayADV(CompName, arrSetting(62), arrSetting(81), lblChangeText)

                            obj_DisplayADV.Show()
                        End If
                        ofrm_OrderInformation.setDataaSourceForGridView(dtsAllTable.Tables(0), SelectedRowIndex, lblSubTotal.Text, _
                                                   lblDISCUNTTOTAL.Text, lblTAXTOTAL.Text,
                                                   lblSERVICETOTAL.Text, btn_Total.Text, cmdCustumerName.Text, lblInvoiceNumber.Text)


                    End If
                End If
            Catch ex As Exception
                Debug.Print(ex.Message)
                ' Errors are logged under the name Button2_Click with the last LineNo marker and
                ' are not shown to the user.
                PrintCrystalReport.WriteError(ex.Message, PrintCrystalReport.LineNo, "Button2_Click", 0)
            End Try


        End If
        ' Runs after the split/merge no-op and after the normal path, but not after any Exit Sub.
        tbBarCode.Focus()
    End Sub
    ''' <summary>
    ''' Fills the phone box only when it is empty, so a number already being handled is not
    ''' replaced. It takes the pending caller for this station's Extension and keeps that call's
    ''' date and time. The call-center record is then updated with the same values before
    ''' PhoneNoChanged reacts to the new number.
    ''' </summary>
    Public Sub GetCallCenterPhoneNo()
        Dim dtpNoDate As DataTable = POSBuissnes.Customer.GetCallCenterPhoneNo(Extension)
        If dtpNoDate.Rows.Count > 0 And PhoneNO.Text = "" Then
            PhoneNO.Text = dtpNoDate.Rows(0).Item("Caller_Number")
            StartCallingDate = dtpNoDate.Rows(0).Item("Call_Date")
            StartCallingTime = dtpNoDate.Rows(0).Item("Call_Time")
            POSBuissnes.Customer.UpdateCallCenterPhoneNo(Extension, PhoneNO.Text, StartCallingDate, StartCallingTime)
            PhoneNoChanged()

        End If

    End Sub
    ''' <summary>
    ''' Only the station whose Extension is "0" polls the pending call-center order count. When the
    ''' count differs from the value kept in the button's Tag, the animated call image is shown;
    ''' when it matches, the image is removed and a static background is loaded. Tag is not changed
    ''' here.
    ''' </summary>
    Private Function GetOrders()
        If Extension = "0" Then
            Try
                Dim DT As DataTable = POSBuissnes.Invoice.CheckOrders()
                ' Only the first row's OrdersNo is read; an empty result raises an exception and
                ' lands in the outer handler.
                NoHoldCallCenter = DT.Rows(0).Item("OrdersNo")
                If NoHoldCallCenter <> btn_HoldCallCenter.Tag Then
                    Try
                        ' The old image is disposed only after the new one is assigned, so the
                        ' button never holds a disposed image and the old image's resources are
                        ' released.
                        Dim oldImage As Image = btn_HoldCallCenter.Image
                        btn_HoldCallCenter.Image = Image.FromFile(mypath.FullName & "\Images\" & "call.gif")
                        If oldImage IsNot Nothing Then
                            oldImage.Dispose()
                        End If
                        btn_HoldCallCenter.BackgroundImageLayout = ImageLayout.Zoom
                        Me.BackgroundImageLayout = ImageLayout.Zoom
                    Catch ex As Exception

                    End Try
                Else
                    ' The foreground image is detached before it is disposed, for the same reason.
                    Dim shownImage As Image = btn_HoldCallCenter.Image
                    If shownImage IsNot Nothing Then
                        btn_HoldCallCenter.Image = Nothing
                        shownImage.Dispose()
                    End If
                    Try
                        ' Image.FromStream needs its stream open for the life of the image. The
                        ' loaded image is therefore copied into a new Bitmap, and both the stream
                        ' and the temporary image are released when the Using blocks end.
                        fs = New FileStream(mypath.FullName & "\Images\" & "callcenter2.jpg", FileMode.Open, FileAccess.Read)
                        Using fs
                            Using loaded As Image = Image.FromStream(fs)
                                Dim oldBackground As Image = btn_HoldCallCenter.BackgroundImage
                                btn_HoldCallCenter.BackgroundImage = New Bitmap(loaded)
                                If oldBackground IsNot Nothing Then
                                    oldBackground.Dispose()
                                End If
                            End Using
                        End Using
                    Catch ex As Exception
                        ' If the file is missing or unreadable, the previous background stays in
                        ' place.
                        Debug.Print(ex.Message)
                    End Try

                End If

            Catch ex As Exception
                ' Any failure while reading the order count is reported with the linked-server
                ' connection message.
                Dim GMsg As New frm_Msg(ChangeMessages("ConnectLinkedServer"), False, 0)
                GMsg.ShowDialog()
            End Try
        End If
    End Function
End Class
