' Handles the hold action of the front-office order screen. It either parks the lines on screen
' under a table or hold number, or loads a parked order back into the screen; in time-counted mode
' it goes through table reservations instead. TypeOfSystemIsRestaurant and the grid's row count
' decide which path runs. The working lines live in dtsAllTable.Tables(0), while form fields such
' as nR_ID, HoldNumber, WaterID, TabelSetNo, mTabel and the customer combo carry the order's
' context between this method, the hold and reservation dialogs, Invoice and oHold_Table. After a
' park most of that context is reset; after a retrieval the lines are rebuilt and repriced before
' MoneyRequired runs.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports POSBuissnes.A_SharedClass
Imports System.Linq
Imports System.Drawing
Imports Microsoft.VisualBasic.ApplicationServices
Imports POSBuissnes.Employee
Imports POSBuissnes.ReservationTables
Imports POSBuissnes.clsQrBarcode
Imports POSBuissnes
Imports POSDataAccess.GeneralDB
Imports System.Data.SqlClient
Imports POSBuissnes.PrintCrystalReport
Imports WebEye.Controls.WinForms.WebCameraControl
Imports System.Drawing.Imaging
Imports System.Web
Imports POSBuissnes.Offer
Imports System.Runtime.InteropServices
Imports POSDataAccess
Imports POSDataAccess.Car
Imports Newtonsoft.Json
Imports System.Management
Partial Public Class frmFrontOffice
    Inherits Form

    ''' <summary>
    ''' Serves both parking and retrieving; its sender and e are passed on unchanged to
    ''' btnPrintProfoma_Click and btn_Hold_Click.
    ''' </summary>
    Private Sub HoledTable(sender As Object, e As Object)
        Try
            ' The last-invoice and change labels and the split and proforma buttons are hidden up
            ' front; only the retrieval path shows the split and proforma buttons again for the
            ' loaded hold.
            lbl_LastInvoiceValue.Visible = False
            lbl_Change.Visible = False
            lbl_ChangeValue.Visible = False
            btn_SplitTables.Visible = False
            btn_PrintProfoma.Visible = False
            DeleteRowsBecauseQtyEquealZero()
            nformationOFOrdersGV.Refresh()

            ' Without a time counter, orders are parked under hold numbers through the hold
            ' dialogs; otherwise the reservation branch further down handles tables.
            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                ' Rows on screen mean the current order is to be parked; an empty grid means a
                ' parked order is to be brought back.
                If nformationOFOrdersGV.Rows.Count > 0 Then

                    If bSysIsAutoRepair Then
                        ' In auto-repair mode this check can end the method before any dialog
                        ' opens, leaving all state untouched.
                        If Val(tbTraveledDistance.Text < 0) Then
                            Exit Sub
                        End If
                    End If
                    ' The dialog sits in a Using block, so it is disposed even if a later step
                    ' throws; on the normal path the explicit Dispose near the end of the block
                    ' runs first.
                    Using frmHoldTable As New frm_HoldTablesInsert(True, IsSplitAndMarge, 0)
                        frmHoldTable.sCustmerName = cmdCustumerName.Text
                        Dim dtTAblSettings As DataTable
                        ' If a table is already attached to the order, it is reused without
                        ' asking, but for a split. Otherwise the cashier picks one in the dialog
                        ' (in a split, also the lines that go to it, out of these).
                        If nR_ID <> -1 And Not IsSplitAndMarge Then
                            frmHoldTable.nTableNumber = nR_ID
                        Else
                            ' dtBackFromSplitTables starts as the current line table; in a split,
                            ' whatever it holds after the dialog is merged into the emptied line
                            ' table below.
                            dtBackFromSplitTables = dtsAllTable.Tables(0)
                            frmHoldTable.ShowDialog()
                            ' Outside a split the number the cashier picked replaces nR_ID; in a
                            ' split nR_ID keeps the current table so the remaining lines are saved
                            ' under it first.
                            If Not IsSplitAndMarge Then nR_ID = frmHoldTable.nTableNumber
                            ' A number above 300 is not used as is: the first cell returned by
                            ' oHold_Table.GetTabelNumber replaces it in both nR_ID and the dialog,
                            ' so every later step reads the replaced number.
                            If nR_ID > 300 Then
                                dtTAblSettings = New DataTable
                                dtTAblSettings = oHold_Table.GetTabelNumber
                                nR_ID = dtTAblSettings.Rows(0)(0)
                                frmHoldTable.nTableNumber = nR_ID
                            End If
                        End If

                        ' A table number of -1 means no table was chosen; nothing is saved, and
                        ' bIsDoneHoldeOfSysIsAutoRepair becomes False so the customer selection is
                        ' kept after the block.
                        If frmHoldTable.nTableNumber <> -1 Then
                            ' A split holds the lines left on their own table, then the picked
                            ' ones that the dialog handed back on the picked table.
                            If IsSplitAndMarge Then
                                Dim Rest_Table As New Invoice
                                Rest_Table.iTable_No = nR_ID
                                ' Runs while nR_ID still holds the original table, so the
                                ' remaining lines are stored under it; nR_ID moves to the picked
                                ' table only a few lines later.
                                Rest_Table.AddNew_SlaveWTable(dtsAllTable.Tables(0), cmdCustumerName.Text, IsWithServices(), Invoice.GetMaxOrderNo(nR_ID), WaterID, TabelSetNo, mTabel, sCustomerCarNumber, Val(tbLastOdometer.Text), Val(tbCurrentOdometer.Text), CInt(cmdCustumerName.SelectedValue), WaterIdBeforeSplit, LocalBranchNo)
                                ' Clearing before the merge makes the line table hold just the
                                ' picked lines instead of appending them to the lines just saved.
                                dtsAllTable.Tables(0).Rows.Clear()
                                dtsAllTable.Tables(0).Merge(dtBackFromSplitTables)
                            End If
                            flag.Text = 1
                            nR_ID = frmHoldTable.nTableNumber
                            Dim Hold_Table As New Invoice
                            Hold_Table.iTable_No = frmHoldTable.nTableNumber

                            HoldNumber = frmHoldTable.nTableNumber

                            Dim bWithServices As Boolean = IsWithServices()
                            ' Stores every line of the working table under the chosen table, with
                            ' the order number from Invoice.GetMaxOrderNo, waiter, table set, car
                            ' and odometer data, customer ID and branch; the services flag comes
                            ' from IsWithServices.
                            Hold_Table.AddNew_SlaveWTable(dtsAllTable.Tables(0), cmdCustumerName.Text, bWithServices, Invoice.GetMaxOrderNo(nR_ID), WaterID, TabelSetNo, mTabel, sCustomerCarNumber, Val(tbLastOdometer.Text), Val(tbCurrentOdometer.Text), CInt(cmdCustumerName.SelectedValue), WaterIdBeforeSplit, LocalBranchNo)

                            ' When setting 163 is 1, a note is taken for the hold and a screen
                            ' transaction is recorded with status InProcess, using the note kept
                            ' in the shared frm_HoldTablesInsert.Note.
                            If arrSetting(163) = 1 Then
                                EnterNoteDriveThru(frmHoldTable.nTableNumber)
                                DealingWithScreenTransactions(POSBuissnes.A_SharedClass.enOrderStatus.InProcess.ToString, 0, frmHoldTable.nTableNumber, frm_HoldTablesInsert.Note)
                            End If

                            ' Printing happens only when hold printing is on and
                            ' OrderNumberingMethode is not True; otherwise the else branch removes
                            ' zero-quantity lines from the saved hold instead.
                            If PrintHoldBuissnes = True And OrderNumberingMethode <> True Then
                                ' The Arabic and the English repair label both select the
                                ' maintenance report, which is also given the company and branch.
                                If LetterInTheHold = "صيانة" Or LetterInTheHold = "Repair" Then
                                    PrintHoldMaintenanceCrystalReport(dtsAllTable.Tables(0), frmHoldTable.nTableNumber, IIf(cmdCustumerName.SelectedValue > 1, cmdCustumerName.Text, ""), Invoice.GetMaxOrderNo(nR_ID), LetterInTheHold, WaterID, TabelSetNo, CompID, LocalBranchNo)
                                Else
                                    If bSysIsAutoRepair Then
                                        ' Auto-repair holds print with the car number and car type
                                        ' joined by three spaces into one text.
                                        PrintHoldCrystalReporAutoRepairt(dtsAllTable.Tables(0), frmHoldTable.nTableNumber, IIf(cmdCustumerName.SelectedValue > 1, cmdCustumerName.Text, ""), Invoice.GetMaxOrderNo(nR_ID), LetterInTheHold, sCustomerCarNumber & "   " & sCarType)
                                    Else
                                        ' The water report prints only when mTabel is 0 and takes
                                        ' Price_Type from the first line, so it needs the line
                                        ' table to have at least one row.
                                        If mTabel = 0 Then PrintHoldWaterCrystalReport(dtsAllTable.Tables(0), frmHoldTable.nTableNumber, IIf(cmdCustumerName.SelectedValue > 1, cmdCustumerName.Text, ""), Invoice.GetMaxOrderNo(nR_ID), LetterInTheHold, WaterID, TabelSetNo, dtsAllTable.Tables(0).Rows(0)("Price_Type"))
                                        ' When Deleteorder is set, the proforma handler runs once
                                        ' per copy given in setting 197; for example a value of 2
                                        ' prints it twice, and 0 or less skips it.
                                        If Deleteorder = True Then
                                            If CInt(arrSetting(197)) > 0 Then
                                                For Q As Integer = 0 To CInt(arrSetting(197)) - 1
                                                    btnPrintProfoma_Click(sender, e)
                                                Next
                                            End If
                                        End If
                                    End If

                                End If

                            Else

                                ' Each line whose quantity reads as 0 through Val, empty text
                                ' included, is deleted from the stored hold by its barcode and the
                                ' hold number.
                                For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                                    If Val(dtsAllTable.Tables(0).Rows(i)("Quantity").ToString()) = 0 Then
                                        DeleteItemFromSlaveTableByHoldNumber(dtsAllTable.Tables(0).Rows(i)("Barcode"), HoldNumber)
                                    End If
                                Next

                            End If

                            POSBuissnes.clsShared.DataTableCleaning(dtsAllTable.Tables(0))
                            ' The hold object is filled for the chosen number before its status is
                            ' written, so Update_Status_HoldTable acts on this hold together with
                            ' the BlackStart flag.
                            FillDataObjectHoldTable(frmHoldTable.nTableNumber)
                            oHold_Table.Update_Status_HoldTable(CompID, LocalBranchNo, BlackStart)
                            ' From here the per-order context is reset: table, proforma and
                            ' visitor markers, card and loyalty points, phone and address, so the
                            ' next order does not inherit them.
                            AutomaticPending(btn_Hold)
                            OldHoldNO = -1
                            btnPrintProfoma = 0
                            OldhVisitorNo = -1
                            nR_ID = -1
                            CloseTable = False
                            InvoiceHold = False
                            CardType = ""
                            CustomerCardNo = ""
                            CustomerPointCount = 0
                            CustomerPointPayed = 0
                            ReturnPointValue = 0
                            Txt_PhoneNo.Text = ""
                            txt_Addresess.Text = ""

                            ' dtInformation may not exist yet, hence the Nothing check before
                            ' clearing it.
                            If Not IsNothing(dtInformation) Then
                                If dtInformation.Rows.Count <> 0 Then
                                    dtInformation.Rows.Clear()
                                End If
                            End If

                            ' Auto-repair also resets the odometer boxes, car number, car picture
                            ' and HoldNumber; the other modes leave HoldNumber at the parked
                            ' number.
                            If bSysIsAutoRepair Then
                                tbCurrentOdometer.Text = 0
                                tbLastOdometer.Text = 0
                                tbTraveledDistance.Text = 0
                                sCustomerCarNumber = ""
                                itemOfGroupPNL.BackgroundImage = Nothing
                                HoldNumber = -1
                            End If
                            MoneyRequired()
                            dTotalPrice = 0
                            mTabel = 0
                            TabelSetNo = 0
                            WaterID = 0
                            btnPrintProfoma = 0
                            ' Marks a completed park; the check after the Using block reads it to
                            ' reset the customer.
                            bIsDoneHoldeOfSysIsAutoRepair = True
                        Else
                            bIsDoneHoldeOfSysIsAutoRepair = False
                        End If
                        frmHoldTable.Dispose()
                    End Using

                    '''''''''''''''''''''''''''''''''''''''''''
                    'MONTHLY PAID EDIT 
                    '''''''''''''''''''''''''''''''''''''''''''
                    cmdCustumerName.Enabled = True
                    If bIsDoneHoldeOfSysIsAutoRepair Then
                        ' A SelectedValue above 1 is treated as a named customer in this method
                        ' (names are printed and the combo locked only then), so 1 returns the
                        ' combo to the unnamed state after a successful park.
                        cmdCustumerName.SelectedValue = 1
                    ElseIf bIsDoneHoldeOfSysIsAutoRepair = False Then
                        cmdCustumerName.SelectedValue = cmdCustumerName.SelectedValue
                    End If

                Else

                    ' Retrieval dialog, disposed by its Using block like the insert dialog.
                    Using frmHoldTables As New frm_HoldTablesRetrieval(True)

                        btn_Hold.Text = ""

                        ' When deleteItmeHold is 1, neither the dialog nor a preset runs, so the
                        ' number is whatever the new dialog holds on creation; with KeyF3 and a
                        ' non-zero BlackSetting, TableNRIDBlack is reused without asking.
                        If deleteItmeHold = 1 Then
                        ElseIf KeyF3 And BlackSetting <> 0 Then
                            frmHoldTables.nTableNumber = TableNRIDBlack
                        Else
                            frmHoldTables.ShowDialog()
                        End If
                        ' -1 means nothing was retrieved; then only the title is reset through
                        ' ChangeFormTitle(True, -1).
                        If frmHoldTables.nTableNumber <> -1 Then

                            btn_SplitTables.Visible = True
                            TableNoFromRetrieve = frmHoldTables.nTableNumber
                            ' Shown only when the first cashier row allows proforma printing.
                            btn_PrintProfoma.Visible = dtCashier.Rows(0)("AllowPrintProforma")
                            Dim Hold_Table As New Invoice
                            Hold_Table.iTable_No = frmHoldTables.nTableNumber
                            nR_ID = frmHoldTables.nTableNumber
                            btnPrintProfoma = frmHoldTables.nTablebtnPrintProfoma
                            ' When the retrieved hold reports 1 for its proforma marker, splitting
                            ' is hidden; otherwise it stays offered.
                            btn_SplitTables.Visible = IIf(btnPrintProfoma = 1, False, True)
                            HoldNumber = frmHoldTables.nTableNumber
                            ' Reads the stored lines of the hold; the next step takes waterID from
                            ' their first row, so a hold with no stored lines throws and ends in
                            ' the catch block.
                            Dim dtSlaveHoldtable As DataTable = Hold_Table.Get_SlaveTable(bSysIsAutoRepair)
                            '' Slave Table View'
                            ChangeFormTitle(False, CInt(dtSlaveHoldtable.Rows(0)("waterID")))

                            ' Rebuilds each stored line as a row of the working table, deriving
                            ' discount, tax, service and total values from the stored prices and
                            ' rates.
                            For i = 0 To dtSlaveHoldtable.Rows.Count - 1

                                Dim drAllItemsHoldForPanding As DataRow = dtsAllTable.Tables(0).NewRow
                                ' Stored lines with a quantity of 0 are skipped and never reach
                                ' the screen.
                                If dtSlaveHoldtable(i)("Qty") <> 0 Then
                                    Try
                                        ' A failure reading waterID is ignored and the previous
                                        ' WaterID is kept; with several lines the last one
                                        ' processed wins.
                                        WaterID = Val(dtSlaveHoldtable(i)("waterID"))
                                    Catch ex As Exception
                                        ''Any Exception
                                    End Try

                                    ' ProductPrice and the rate fields are form-level;
                                    ' DiscounValue, TaxValue and ServiceValue, read below, are not
                                    ' assigned in this method and are read only after these four
                                    ' fields are set for the line.
                                    ProductPrice = Val(dtSlaveHoldtable(i)("Sell_Price"))
                                    DiscounPerc = Val(dtSlaveHoldtable(i)("Discount_Per"))
                                    ServicePerc = dtSlaveHoldtable(i)("Service_Per")
                                    TaxPerc = dtSlaveHoldtable(i)("Tax_Per")
                                    drAllItemsHoldForPanding("ItemName") = dtSlaveHoldtable(i)("Ptoducts_Desc")

                                    drAllItemsHoldForPanding("Discount") = DiscounPerc
                                    sItemName = drAllItemsHoldForPanding("ItemName")
                                    drAllItemsHoldForPanding("Unit_No") = dtSlaveHoldtable(i)("Unit_Price")
                                    drAllItemsHoldForPanding("SalePrice") = ProductPrice
                                    drAllItemsHoldForPanding("Tax") = TaxPerc
                                    drAllItemsHoldForPanding("Services") = ServicePerc

                                    If CompanyIncludeTax Then
                                        ' With tax-inclusive pricing the discount value is
                                        ' DiscounValue per unit times the quantity.
                                        drAllItemsHoldForPanding("DiscountV") = DiscounValue * dtSlaveHoldtable(i)("Qty")
                                    Else
                                        ' Otherwise it is price with tax times quantity times the
                                        ' discount rate; for example 10 × 1.15 × 2 × 0.1 gives
                                        ' 2.3.
                                        drAllItemsHoldForPanding("DiscountV") = dtSlaveHoldtable(i)("Sell_Price") * (dtSlaveHoldtable(i)("Tax_Per") + 1) * dtSlaveHoldtable(i)("Qty") * dtSlaveHoldtable(i)("Discount_Per")
                                    End If

                                    drAllItemsHoldForPanding("ServicesV") = ServiceValue * dtSlaveHoldtable(i)("Qty")
                                    drAllItemsHoldForPanding("Barcode") = dtSlaveHoldtable(i)("Item_Barcode")
                                    drAllItemsHoldForPanding("Quantity") = dtSlaveHoldtable(i)("Qty")
                                    ' A missing cost is stored as 0, so P_Cost never holds DBNull.
                                    If dtSlaveHoldtable(i)("Item_Cost").Equals(System.DBNull.Value) Then
                                        drAllItemsHoldForPanding("P_Cost") = 0
                                    Else
                                        drAllItemsHoldForPanding("P_Cost") = dtSlaveHoldtable(i)("Item_Cost")
                                    End If

                                    ' With replaced prices no tax value is kept, and the unit and
                                    ' total prices leave tax out.
                                    If IsReplacePrice Then
                                        drAllItemsHoldForPanding("TaxV") = 0
                                        drAllItemsHoldForPanding("TotalPrice") = (ProductPrice - DiscounValue + ServiceValue) * (drAllItemsHoldForPanding("Quantity"))
                                        drAllItemsHoldForPanding("UnitPriceWithTDS") = ProductPrice - DiscounValue + ServiceValue
                                    Else
                                        drAllItemsHoldForPanding("TaxV") = TaxValue * dtSlaveHoldtable(i)("Qty")
                                        ' For example ProductPrice 10, TaxValue 1.5, DiscounValue
                                        ' 1, ServiceValue 0, quantity 2 and DiscountV 2.3 give (10
                                        ' + 1.5 − 1 + 0) × 2 − 2.3 = 18.7.
                                        drAllItemsHoldForPanding("TotalPrice") = (ProductPrice + TaxValue - DiscounValue + ServiceValue) * (drAllItemsHoldForPanding("Quantity")) - drAllItemsHoldForPanding("DiscountV")
                                        drAllItemsHoldForPanding("UnitPriceWithTDS") = ProductPrice + TaxValue - DiscounValue + ServiceValue
                                    End If
                                    ' dTotalPrice and dMaxDiscountForSelectedItem are overwritten
                                    ' per line, so after the loop they describe the last line
                                    ' processed.
                                    dTotalPrice = drAllItemsHoldForPanding("TotalPrice")
                                    dMaxDiscountForSelectedItem = (ProductPrice) * (drAllItemsHoldForPanding("Quantity"))
                                    drAllItemsHoldForPanding("P_ID") = dtSlaveHoldtable(i)("Item_ID")
                                    drAllItemsHoldForPanding("G_ID") = dtSlaveHoldtable(i)("Sub_Cat_ID")
                                    drAllItemsHoldForPanding("Price_Type") = dtSlaveHoldtable(i)("Price_Type")
                                    drAllItemsHoldForPanding("NumberOfPrint") = 0
                                    ' QtyInHold records the quantity already stored in the hold,
                                    ' and NumberOfPrint starts at 0 for each retrieved line.
                                    drAllItemsHoldForPanding("QtyInHold") = drAllItemsHoldForPanding("Quantity")
                                    drAllItemsHoldForPanding("IsReplP1P2") = IsReplacePrice
                                    drAllItemsHoldForPanding("OldHoldNumber") = dtSlaveHoldtable(i)("OldHoldNumber")
                                    Dim dtSelectedOffers As New DataTable
                                    Try
                                        ' Only the first offer row returned for the barcode is
                                        ' used; if the lookup throws, both offer columns keep the
                                        ' new row's defaults.
                                        dtSelectedOffers = POSBuissnes.Offer.SelectOfferForItemNew(dtSlaveHoldtable(i)("Item_Barcode"), CompID, LocalBranchNo)
                                        If dtSelectedOffers.Rows.Count > 0 Then
                                            drAllItemsHoldForPanding("OfferQty") = dtSelectedOffers.Rows(0)("OfferQty")
                                            drAllItemsHoldForPanding("OfferPrice") = dtSelectedOffers.Rows(0)("OfferPrice")
                                        Else
                                            drAllItemsHoldForPanding("OfferQty") = 0
                                            drAllItemsHoldForPanding("OfferPrice") = 0
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    drAllItemsHoldForPanding("isFamilyCombo") = dtSlaveHoldtable(i)("isFamilyCombo")
                                    ' IndexRow is taken from the top table row, where the latest
                                    ' row was inserted, so this relies on grid rows matching table
                                    ' rows one to one.
                                    If nformationOFOrdersGV.Rows.Count > 0 Then
                                        drAllItemsHoldForPanding("IndexRow") = dtsAllTable.Tables(0).Rows(0).Item("IndexRow") + 1
                                    Else
                                        drAllItemsHoldForPanding("IndexRow") = 1
                                    End If
                                    ' Each kept line that carries a customer name sets the combo
                                    ' text, and the combo is locked when that resolves to a
                                    ' customer above 1.
                                    If dtSlaveHoldtable(i)("CustomerName").ToString() <> "" Then
                                        cmdCustumerName.Text = dtSlaveHoldtable(i)("CustomerName")

                                        '''''''''''''''''''''''''''''''''''''MON PAID
                                        If cmdCustumerName.SelectedValue > 1 Then
                                            cmdCustumerName.Enabled = False
                                        Else
                                            cmdCustumerName.Enabled = True
                                        End If
                                        '''''''''''''''''''''''''''''''''''
                                    End If
                                    drAllItemsHoldForPanding("EBT") = dtSlaveHoldtable(i)("EBT")
                                    ' Inserting at index 0 puts each new line on top, so the
                                    ' working table ends up in the reverse order of the stored
                                    ' lines.
                                    dtsAllTable.Tables(0).Rows.InsertAt(drAllItemsHoldForPanding, 0)

                                End If
                            Next

                            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                            oHold_Table.hHold_Number = frmHoldTables.nTableNumber
                            ' The hold object is prepared with status False and proforma marker 0
                            ' for the status write below.
                            oHold_Table.hHold_Status = False
                            oHold_Table.btnPrintProfoma = 0
                            oHold_Table.Cust_CarNumber = sCustomerCarNumber
                            oHold_Table.CustomerID = CInt(cmdCustumerName.SelectedValue)

                            ' In auto-repair mode the first stored line supplies the odometers,
                            ' car number and type; traveled distance is current minus last, for
                            ' example 12500 − 12000 = 500.
                            If bSysIsAutoRepair And dtSlaveHoldtable.Rows.Count > 0 Then
                                tbCurrentOdometer.Text = dtSlaveHoldtable(0)("CurrentCarOdometer")
                                tbLastOdometer.Text = dtSlaveHoldtable(0)("OldCarOdometer")
                                sCustomerCarNumber = dtSlaveHoldtable(0)("Cust_CarNumber")
                                sCarType = dtSlaveHoldtable(0)("CarType")
                                FillImageOfSelectedCar()
                                tbTraveledDistance.Text = Val(tbCurrentOdometer.Text) - Val(tbLastOdometer.Text)
                            Else
                            End If

                            oHold_Table.Cust_CarNumber = sCustomerCarNumber

                            If nformationOFOrdersGV.Rows.Count > 0 Then
                                '''''''''''''''''''''''''''''''''''''''''Not Update State Of Hold If There are Items'''''''''''''''''''

                            Else
                                ' When the grid still shows no lines after the load, the hold's
                                ' status is written with the current user's ID.
                                oHold_Table.UserID = My.Settings.UserId
                                oHold_Table.Update_Status_HoldTable(CompID, LocalBranchNo, BlackStart)

                            End If

                            nformationOFOrdersGV.Refresh()

                            ' The first stored line's WithService flag sets the services button;
                            ' its colour then serves as the with-services state, white meaning
                            ' services apply, as in the reservation save further down.
                            If dtSlaveHoldtable(0)("WithService") Then
                                btn_Services.BackColor = Color.White
                            Else
                                btn_Services.BackColor = Color.LightYellow
                            End If

                            ' Without services, lines without an offer get their service rate and
                            ' value forced to 0, and offer lines are repriced through the offer
                            ' split; with services, the else branch re-reads each line's service
                            ' rate from the product record.
                            If btn_Services.BackColor <> Color.White Then
                                For nRow As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                                    ' In this branch OfferQty is 0, so OfferTimes is 0 and RestQty
                                    ' is the whole quantity, leaving plain price times quantity,
                                    ' with tax unless the customer is tax-free.
                                    If dtsAllTable.Tables(0).Rows(nRow)("OfferQty") = 0 Then
                                        Dim OfferTimes As Double = If(Val(dtsAllTable.Tables(0).Rows(nRow)("OfferQty")) = 0, 0, Fix(Val(dtsAllTable.Tables(0).Rows(nRow)("Quantity")) / Val(dtsAllTable.Tables(0).Rows(nRow)("OfferQty"))))
                                        Dim RestQty As Double = Val(dtsAllTable.Tables(0).Rows(nRow)("Quantity")) - OfferTimes * Val(dtsAllTable.Tables(0).Rows(nRow)("OfferQty"))
                                        dtsAllTable.Tables(0).Rows(nRow)("ServicesV") = 0
                                        dtsAllTable.Tables(0).Rows(nRow)("Services") = 0
                                        If Not ifCustumerIsTaxFree Then
                                            ' Services was just set to 0, so this is SalePrice ×
                                            ' (1 + Tax); for example 10 with tax 0.15 gives 11.5.
                                            dtsAllTable.Tables(0).Rows(nRow)("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Tax")) + 1)
                                            dtsAllTable.Tables(0).Rows(nRow)("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(nRow)("OfferPrice")) * OfferTimes + Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * RestQty * (Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Tax")) + 1)
                                        Else
                                            dtsAllTable.Tables(0).Rows(nRow)("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) + 1)
                                            dtsAllTable.Tables(0).Rows(nRow)("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(nRow)("OfferPrice")) * OfferTimes + Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * RestQty * (Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) + 1)
                                        End If
                                        ' Tax value is sale price times quantity times rate, with
                                        ' no discount or service factor; for example 10 × 2 × 0.15
                                        ' = 3.
                                        dtsAllTable.Tables(0).Rows(nRow)("TaxV") = Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * Val(dtsAllTable.Tables(0).Rows(nRow)("Quantity")) * Val(dtsAllTable.Tables(0).Rows(nRow)("Tax"))
                                    Else
                                        Dim QtyInOffer As Integer
                                        Dim QtyOutOffer As Integer
                                        Dim OfferUnitPrice As Double
                                        Dim NormalUnitPrice As Double
                                        ' When the quantity reaches the offer size, QtyInOffer is
                                        ' the largest multiple of OfferQty within it; for example
                                        ' 7 pieces with an offer of 3 give 6 in the offer and 1
                                        ' outside.
                                        If CDbl(dtsAllTable.Tables(0).Rows(nRow)("OfferQty").ToString()) <= CDbl(dtsAllTable.Tables(0).Rows(nRow)("Quantity").ToString()) Then
                                            QtyInOffer = (dtsAllTable.Tables(0).Rows(nRow)("Quantity") \ CDbl(dtsAllTable.Tables(0).Rows(nRow)("OfferQty").ToString())) * CDbl(dtsAllTable.Tables(0).Rows(nRow)("OfferQty").ToString())
                                            QtyOutOffer = dtsAllTable.Tables(0).Rows(nRow)("Quantity") - QtyInOffer
                                            If QtyInOffer > 0 Then
                                                If CompanyIncludeTax Then
                                                    If SalePriceType = 1 Then
                                                        ' For tax-inclusive companies with SalePriceType 1,
                                                        ' and always for tax-exclusive ones, the offer's
                                                        ' unit price has tax taken out; for example 30 for 3
                                                        ' with tax 0.15 gives 10 / 1.15 ≈ 8.70.
                                                        OfferUnitPrice = CDbl(dtsAllTable.Tables(0).Rows(nRow)("OfferPrice")) / CDbl(dtsAllTable.Tables(0).Rows(nRow)("OfferQty")) / (CDbl(dtsAllTable.Tables(0).Rows(nRow)("Tax").ToString()) + 1)
                                                    Else
                                                        OfferUnitPrice = CDbl(dtsAllTable.Tables(0).Rows(nRow)("OfferPrice")) / CDbl(dtsAllTable.Tables(0).Rows(nRow)("OfferQty"))
                                                    End If
                                                Else
                                                    OfferUnitPrice = CDbl(dtsAllTable.Tables(0).Rows(nRow)("OfferPrice")) / CDbl(dtsAllTable.Tables(0).Rows(nRow)("OfferQty")) / (CDbl(dtsAllTable.Tables(0).Rows(nRow)("Tax").ToString()) + 1)
                                                End If
                                            End If
                                            If QtyOutOffer > 0 Then NormalUnitPrice = CDbl(dtsAllTable.Tables(0).Rows(nRow)("SalePrice"))
                                            ' Offer size, offer price and sale price are also kept
                                            ' in the form fields prvOfferQty, prvOfferPrice and
                                            ' ProductPrice, so after the loop they hold the last
                                            ' such line's values.
                                            prvOfferQty = CDbl(dtsAllTable.Tables(0).Rows(nRow)("OfferQty").ToString())
                                            prvOfferPrice = CDbl(dtsAllTable.Tables(0).Rows(nRow)("OfferPrice"))
                                            ProductPrice = CDbl(dtsAllTable.Tables(0).Rows(nRow)("SalePrice"))
                                        Else
                                            ProductPrice = CDbl(dtsAllTable.Tables(0).Rows(nRow)("SalePrice"))
                                            ' Below the offer size, the whole quantity is counted
                                            ' in the offer part at the plain sale price.
                                            OfferUnitPrice = CDbl(dtsAllTable.Tables(0).Rows(nRow)("SalePrice"))
                                            QtyInOffer = CInt(dtsAllTable.Tables(0).Rows(nRow)("Quantity"))
                                        End If
                                        ' With S = OfferUnitPrice × QtyInOffer + NormalUnitPrice ×
                                        ' QtyOutOffer, this reduces to S × (1 + Tax − Discount
                                        ' + Services). Example: S = 100, tax 0.15, discount 0.1
                                        ' and services 0 give 105.
                                        dtsAllTable.Tables(0).Rows(nRow)("TotalPrice") = (OfferUnitPrice * QtyInOffer + NormalUnitPrice * QtyOutOffer) + ((OfferUnitPrice * QtyInOffer + NormalUnitPrice * QtyOutOffer) * (dtsAllTable.Tables(0).Rows(nRow)("Tax") + 1) - (OfferUnitPrice * QtyInOffer + NormalUnitPrice * QtyOutOffer)) - ((OfferUnitPrice * QtyInOffer + NormalUnitPrice * QtyOutOffer) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Discount")) + 1) - (OfferUnitPrice * QtyInOffer + NormalUnitPrice * QtyOutOffer)) + (OfferUnitPrice * QtyInOffer + NormalUnitPrice * QtyOutOffer) * (dtsAllTable.Tables(0).Rows(nRow)("Services") + 1) - (OfferUnitPrice * QtyInOffer + NormalUnitPrice * QtyOutOffer)
                                        ' The unit price with tax and services is rebuilt from the
                                        ' sale price, whatever the offer split.
                                        dtsAllTable.Tables(0).Rows(nRow)("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Tax")) + 1)
                                        ' Tax value is the offer-based subtotal times the tax
                                        ' rate; for example a subtotal of 100 with tax 0.15 gives
                                        ' 15.
                                        dtsAllTable.Tables(0).Rows(nRow)("TaxV") = (OfferUnitPrice * QtyInOffer + NormalUnitPrice * QtyOutOffer) * (1 + dtsAllTable.Tables(0).Rows(nRow)("Tax")) - (OfferUnitPrice * QtyInOffer + NormalUnitPrice * QtyOutOffer)
                                    End If
                                Next
                            Else
                                For nRow As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                                    ' OfferTimes counts whole offer bundles and RestQty the pieces
                                    ' left; for example quantity 7 and offer size 3 give 2 bundles
                                    ' and 1 piece, while no offer gives 0 bundles and the full
                                    ' quantity.
                                    Dim OfferTimes As Double = If(Val(dtsAllTable.Tables(0).Rows(nRow)("OfferQty")) = 0, 0, Fix(Val(dtsAllTable.Tables(0).Rows(nRow)("Quantity")) / Val(dtsAllTable.Tables(0).Rows(nRow)("OfferQty"))))
                                    Dim RestQty As Double = Val(dtsAllTable.Tables(0).Rows(nRow)("Quantity")) - OfferTimes * Val(dtsAllTable.Tables(0).Rows(nRow)("OfferQty"))
                                    ' One product lookup per line, taking the first row of the
                                    ' result, so a barcode with no product record throws into the
                                    ' catch block.
                                    dtsAllTable.Tables(0).Rows(nRow)("Services") = Product.GetProductInformations_ByID(dtsAllTable.Tables(0).Rows(nRow)("Barcode"), CompID, LocalBranchNo).Tables(0).Rows(0)("P_Services")
                                    If CompanyIncludeTax Then
                                        ' Service value is sale price × quantity × service rate ×
                                        ' (1 − discount), formatted to three decimals; for example
                                        ' 10 × 2 × 0.1 × 0.9 = 1.8, stored as 1.800.
                                        dtsAllTable.Tables(0).Rows(nRow)("ServicesV") = Format(Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * Val(dtsAllTable.Tables(0).Rows(nRow)("Quantity")) * Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) - Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * Val(dtsAllTable.Tables(0).Rows(nRow)("Quantity")) * Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) * Val(dtsAllTable.Tables(0).Rows(nRow)("Discount")), "0.000")
                                    Else
                                        ' Same as the tax-inclusive form but on the price with
                                        ' tax; for example 10 × 1.15 × 2 × 0.1 × 0.9 = 2.07.
                                        dtsAllTable.Tables(0).Rows(nRow)("ServicesV") = Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Tax")) + 1) * Val(dtsAllTable.Tables(0).Rows(nRow)("Quantity")) * Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) - Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Tax")) + 1) * Val(dtsAllTable.Tables(0).Rows(nRow)("Quantity")) * Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) * Val(dtsAllTable.Tables(0).Rows(nRow)("Discount"))
                                    End If
                                    If Not ifCustumerIsTaxFree Then
                                        dtsAllTable.Tables(0).Rows(nRow)("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Tax")) + 1)
                                        ' Bundles are charged at the stored offer price as is, the
                                        ' rest at sale price with services and tax; for example 25
                                        ' × 2 + 10 × 1 × 1.1 × 1.15 = 50 + 12.65 = 62.65.
                                        dtsAllTable.Tables(0).Rows(nRow)("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(nRow)("OfferPrice")) * OfferTimes + Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * RestQty * (Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Tax")) + 1)
                                    Else
                                        dtsAllTable.Tables(0).Rows(nRow)("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) + 1)
                                        dtsAllTable.Tables(0).Rows(nRow)("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(nRow)("OfferPrice")) * OfferTimes + Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * RestQty * (Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) + 1)
                                    End If
                                    ' Tax value applies the discount rounded to three decimals;
                                    ' for example 10 × 1.1 × 2 × 0.15 × 0.9 = 2.97.
                                    dtsAllTable.Tables(0).Rows(nRow)("TaxV") = Val(dtsAllTable.Tables(0).Rows(nRow)("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(nRow)("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(nRow)("Quantity")) * Val(dtsAllTable.Tables(0).Rows(nRow)("Tax")) * CDbl(Format(1 - Val(dtsAllTable.Tables(0).Rows(nRow)("Discount")), "0.000"))
                                Next
                            End If
                            ' Called once all retrieved lines have been repriced.
                            MoneyRequired()
                            dtSlaveHoldtable.Dispose()
                            dtsAllTable.Tables(0).Dispose()
                            ' The test uses the stored line count, so the top grid row is selected
                            ' whenever the hold had stored lines.
                            If dtSlaveHoldtable.Rows.Count > 0 Then nformationOFOrdersGV.Rows(0).Selected = True
                        Else
                            ChangeFormTitle(True, -1)
                        End If
                        frmHoldTables.Dispose()
                        ' Runs whether or not a hold was retrieved: with OrderNumberingMethode 0
                        ' the order is flagged as a held invoice with a table to close, otherwise
                        ' both flags are cleared.
                        If OrderNumberingMethode = 0 Then
                            CloseTable = True
                            InvoiceHold = True
                        Else
                            CloseTable = False
                            InvoiceHold = False
                        End If
                    End Using
                End If
                ComboNameForFlaver = ""

            Else

                ' Read before the branch, even when nR_ID is -1; only the existing-table path
                ' below uses its first row.
                dtReservationTableInformation = Get_ReservationTableInformation(nR_ID)

                If nformationOFOrdersGV.Rows.Count > 0 Then

                    ' With no table yet, the reservation dialog lists available tables only; nR_ID
                    ' is tested again after it closes, and lines are saved only if it is no longer
                    ' -1 and the dialog reports a save.
                    If nR_ID = -1 Then
                        Using rfrm As New frm_Reservation
                            rfrm.ShowAvailableJust = True
                            rfrm.bIsNewOrder = False
                            rfrm.nCustomerID = cmdCustumerName.SelectedValue
                            rfrm.sCustomerName = cmdCustumerName.Text
                            rfrm.ShowDialog()
                            If nR_ID <> -1 AndAlso rfrm.bDoneAndSave Then
                                AddItemToReservationTable()
                            End If
                            ' Table, card, points and car context are reset whether or not
                            ' anything was saved.
                            nR_ID = -1
                            CloseTable = False
                            CardType = ""
                            CustomerCardNo = ""
                            CustomerPointCount = 0
                            CustomerPointPayed = 0
                            ReturnPointValue = 0
                            sCustomerCarNumber = ""
                            sCarType = ""
                            rfrm.Dispose()
                        End Using
                    Else
                        Dim Hold_Table As New Invoice
                        Hold_Table.iTable_No = nR_ID
                        HoldNumber = nR_ID

                        ' The report parameters take customer, table number and reservation name
                        ' from the first reservation row, so that row has to exist.
                        SetTheParameterForInternalCrystalReportsWithTime(dtReservationTableInformation.Rows(0)("C_Name"), dtReservationTableInformation.Rows(0)("R_TableNumber"), dtReservationTableInformation.Rows(0)("R_Name"), nR_ID)

                        ' Saves the lines under the reserved table, with services on exactly when
                        ' the services button is white.
                        Hold_Table.AddNew_SlaveTable(dtsAllTable.Tables(0), cmdCustumerName.Text, IIf(btn_Services.BackColor = Color.White, True, False), Invoice.GetMaxOrderNo(nR_ID), LocalBranchNo, CompID, -1)

                        ' The print gets the customer name only for a customer above 1, otherwise
                        ' empty text.
                        PrintHoldCrystalReport(dtsAllTable.Tables(0), nR_ID, IIf(cmdCustumerName.SelectedValue > 1, cmdCustumerName.Text, ""), Invoice.GetMaxOrderNo(nR_ID), LetterInTheHold)
                        dtsAllTable.Tables(0).Rows.Clear()
                        nR_ID = -1
                        CloseTable = False
                        CardType = ""
                        CustomerCardNo = ""
                        CustomerPointCount = 0
                        CustomerPointPayed = 0
                        ReturnPointValue = 0
                        ' Lines and context are cleared before btn_Hold_Click runs, so that
                        ' handler sees an empty line table.
                        btn_Hold_Click(sender, e)
                        ' Unlike the park path above, dtInformation is cleared here without a
                        ' Nothing check.
                        dtInformation.Rows.Clear()

                    End If
                Else
                    ' With an empty order in time mode the full reservation dialog opens; a new
                    ' order with a table gets the items added and the hold button re-run, while an
                    ' existing reservation is read back into the screen.
                    Using rfrm As New frm_Reservation
                        rfrm.nCustomerID = cmdCustumerName.SelectedValue
                        rfrm.sCustomerName = cmdCustumerName.Text
                        rfrm.ShowDialog()
                        If nR_ID <> -1 AndAlso rfrm.bDoneAndSave Then
                            If rfrm.bIsNewOrder Then
                                If nR_ID <> -1 Then
                                    AddItemToReservationTable()
                                    nR_ID = -1
                                    CloseTable = False
                                    CardType = ""
                                    CustomerCardNo = ""
                                    CustomerPointCount = 0
                                    CustomerPointPayed = 0
                                    ReturnPointValue = 0
                                    btn_Hold_Click(sender, e)
                                End If
                            Else
                                If rfrm.bDoneAndSave Then
                                    ReadDataOfReservationTable()
                                End If
                            End If
                        End If
                        rfrm.Dispose()
                    End Using
                End If

                ' Flavour combo name and car data are reset after either reservation path.
                ComboNameForFlaver = ""
                sCustomerCarNumber = ""
                sCarType = ""

            End If

            ' Shared tail for all paths: the item panel is emptied, and focus goes to the phone
            ' box for call orders or to the barcode box otherwise.
            itemOfGroupPNL.Controls.Clear()
            MoneyRequired()

            If CallChBox.Checked Then
                PhoneNO.Focus()
                ' The IP address refresh runs only for call orders that end with an empty grid.
                If nformationOFOrdersGV.Rows.Count = 0 Then
                    RefreshIpAdress()
                End If
            Else
                tbBarCode.Focus()
            End If

        Catch ex As Exception
            ' Errors are logged with the form name, method name and user ID; steps done before the
            ' failure are not undone here.
            ErrorCs.Log_Error(Me.Name, "HoledTable", ex, variables.User_ID)
            Debug.Print("Error in holedTable " & ex.Message)
        End Try
    End Sub


End Class
