Imports POSBuissnes

Partial Public Class frmFrontOffice
    ''' <summary>
    ''' Set by the payment screen when the cashier closes it, so the next clear keeps the chosen
    ''' customer; the clear sets it back to False.
    ''' </summary>
    Public Shared CmdCustomerIndexProcessing As Boolean = False

    ''' <summary>
    ''' The day this screen was opened; a sale on a later day needs the user's shift to reach it.
    ''' </summary>
    Private ReadOnly OpenDate As Date = Date.Today

#Region "Checks before the payment"
    Private Function CheckGridContaineProducts() As Boolean
        Return dtsAllTable.Tables(0).Rows.Count > 0
    End Function

    ''' <summary>
    ''' False when a line has a quantity of zero or less.
    ''' </summary>
    Private Function CheckValidationValues() As Boolean
        For Each row As DataRow In dtsAllTable.Tables(0).Rows
            If row.RowState <> DataRowState.Deleted AndAlso Val(row("Quantity").ToString) <= 0 Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' True when no customer is selected.
    ''' </summary>
    Private Function ChooseCustomer() As Boolean
        Return cmdCustumerName.SelectedIndex = -1 OrElse cmdCustumerName.SelectedValue Is Nothing
    End Function

    ''' <summary>
    ''' True while the sale is on the day the screen was opened, or when the settings screen's
    ''' system-date check (shown from setting 143) is off.
    ''' </summary>
    Private Function CheckSystemDateAndTime() As Boolean
        If arrSetting(143).ToString <> "True" AndAlso Val(arrSetting(143).ToString) = 0 Then Return True
        Return Date.Today = OpenDate
    End Function

    ''' <summary>
    ''' On a later day the sale goes on only when the user's shift ends the next day and the account
    ''' is still active.
    ''' </summary>
    Private Function CheckUserStatus() As Boolean
        Dim ds As DataSet = User.GetUserInformations_ByID(UserID, LocalBranchNo, CompID)
        If ds.Tables(0).Rows.Count = 0 Then Return False
        Dim row As DataRow = ds.Tables(0).Rows(0)
        Return Val(row("User_Status").ToString) = 1 AndAlso Val(row("EndShift").ToString) = 1 AndAlso Date.Today <= OpenDate.AddDays(1)
    End Function

    ''' <summary>
    ''' In auto-repair mode a sale needs a car of the customer; without one the cashier picks the
    ''' car and its odometer reading, and its customer becomes the customer of the sale.
    ''' </summary>
    Private Function CheckIfSelectCarOfCustomer() As Boolean
        If sCustomerCarNumber = "" Then
            Using frm As New frmSearchAboutCarOfCustomer
                frm.nCutomerID = Val(cmdCustumerName.SelectedValue)
                frm.ShowDialog()
                If frm.isDoneAndSave AndAlso Val(frm.sCarNumber) > 0 Then
                    sCustomerCarNumber = frm.sCarNumber
                    cmdCustumerName.SelectedValue = frm.nCutomerID
                    FillImageOfSelectedCar()
                    tbCurrentOdometer.Text = frm.CurrentCounter
                End If
            End Using
        End If
        Return sCustomerCarNumber <> ""
    End Function

    ''' <summary>
    ''' Shows the stock alarm when an item's stock after this sale falls to its minimum or below.
    ''' </summary>
    Private Sub CheckLessLimitOfRequest(ByVal RemainingQty As Object, ByVal MinQty As Object, ByVal ItemName As Object)
        If IsDBNull(MinQty) OrElse IsDBNull(RemainingQty) Then Exit Sub
        If Val(RemainingQty.ToString) <= Val(MinQty.ToString) Then
            If InStr(ProductNameOutlimitOfRequest, ItemName.ToString) = 0 Then
                ProductNameOutlimitOfRequest &= ItemName.ToString & vbCrLf
            End If
            btn_Alart.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sets CustIsTrue (and tells the cashier) when adding the line of PriceItemNew would take the
    ''' customer past the credit limit.
    ''' </summary>
    Private Sub GetSubCatForBarcode(ByVal Barcode As String)
        Dim dt As DataTable = Customer.Get_CustomerInformationsByID(cmdCustumerName.SelectedValue, CompID, LocalBranchNo)
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)("Cust_Max")) Then Exit Sub
        Dim maxValue As Double = Val(dt.Rows(0)("Cust_Max").ToString)
        If maxValue > 0 AndAlso Val(dtsAllTable.Tables(0).Compute("Sum(TotalPrice)", "").ToString) + PriceItemNew > maxValue Then
            CustIsTrue = True
            ShowMessage("InvValueGreaterThanCustBalance")
        End If
    End Sub

    Private Function IsCustomerHasZeroPhone(ByVal CustID As Object) As Boolean
        Dim dt As DataTable = Customer.Get_CustomerInformationsByID(CustID, CompID, LocalBranchNo)
        If dt.Rows.Count = 0 Then Return False
        Dim phone As String = dt.Rows(0)("Cust_Phone").ToString.Trim
        Return phone = "" OrElse Val(phone) = 0
    End Function

    Private Function IsWithServices() As Boolean
        Return IsInvoiceWithService()
    End Function

    Private Function CheckIfPasswordIsCorrect(ByVal Password As String) As Boolean
        Using WithKeypad = New frm_Password(False)
            WithKeypad.ShowDialog()
            Dim kyValue As String = WithKeypad.returnVlue.ToString
            If kyValue <> "0" AndAlso kyValue = Password.Trim Then Return True
            If kyValue <> "0" Then
                PlayAudioMethod("IncorrectPassword.wav")
                ShowMessage("IncorrectPassword")
            End If
        End Using
        Return False
    End Function

    Private Sub CheckPrice2()
        Console.Beep(1100, 200)
        Console.Beep(1100, 200)
        Console.Beep(1100, 600)
    End Sub
#End Region

#Region "Customer, points and discount"
    ''' <summary>
    ''' The discount of the customer's group (0 when the customer has no group).
    ''' </summary>
    Private Function DiscountGroupCust(ByVal CustID As Object) As Double
        Dim dt As DataTable = CustomerGroup.SelectGroupInformations_ByCustID(CustID, CompID, LocalBranchNo)
        If dt.Rows.Count = 0 Then Return 0
        dt = CustomerGroup.GetCustomerGroup_ByID(dt.Rows(0)("Cust_Grp_No"), CompID, LocalBranchNo).Tables(0)
        If dt.Rows.Count = 0 Then Return 0
        Return Val(dt.Rows(0)("Cust_Group_Discount").ToString)
    End Function

    Private Sub RetriveDiscountCustomer()
        CustomerDiscount = DiscountGroupCust(cmdCustumerName.SelectedValue)
    End Sub

    ''' <summary>
    ''' After a return, the customer's points card is recalculated from its invoices.
    ''' </summary>
    Private Sub ApplyingPointsSystemUponReturn()
        Dim card As String = Customer.SelectPointsCardNumber(cmdCustumerName.SelectedValue)
        If card <> "" Then CalcPoints(card, InvoiceNo)
    End Sub

    ''' <summary>
    ''' An invoice paid through the card terminal integration is refunded at the terminal, which the
    ''' program can't reach: its return stops with reason 1 and the cashier is told.
    ''' </summary>
    Private Function ReturnCards(ByVal InvoiceNo As Object, ByVal PointNo As Integer, ByVal BranchID As Integer) As Integer
        If MassIntegration.GetAllMasterIntegration(Val(InvoiceNo)).Rows.Count = 0 Then Return 0
        ShowMessage("ReturnCardNotComplete")
        Return 1
    End Function

    ''' <summary>
    ''' Selects the customer with the phone number just taken by the call center.
    ''' </summary>
    Private Sub PhoneNoChanged()
        Dim ds As DataSet = Customer.GetCustomerInformations_ByPhone(PhoneNO.Text, CompID, LocalBranchNo)
        If ds.Tables(0).Rows.Count > 0 Then
            cmdCustumerName.SelectedValue = ds.Tables(0).Rows(0)("Cust_ID")
        End If
    End Sub
#End Region

#Region "Delivery and call center"
    Private Sub DealingWithDeliveryOrders()
        ' A driver chosen in the payment screen makes the sale a delivery to save.
        If Delevry <> "" AndAlso Delevry <> "0" Then IsSaveDeleviry = True
    End Sub

    ''' <summary>
    ''' Puts the driver chosen in the payment screen (his user number) on the dispatch list's row
    ''' that the save of the sale wrote.
    ''' </summary>
    Private Sub SaveDeleviry(ByVal DriverID As String)
        Dim driver() As DataRow = User.GetAll_Drivers(LocalBranchNo, CompID).Tables(0).Select("Users_ID = " & Val(DriverID))
        oInvoice.UpdateDriverDispatch(oInvoice.iInv_No, Date.Now, 0, Val(DriverID), If(driver.Length > 0, driver(0)("User_Full_Name").ToString, ""))
    End Sub

    ''' <summary>
    ''' Reads the address and database of the selected branch for orders sent to it.
    ''' </summary>
    Private Sub RefreshIpAdress()
        IPAdress = ""
        DBName = ""
        Try
            Dim dt As DataTable = Branchs.Get_IPAdressDbNameBranch(cmd_Branch.SelectedValue, CompID)
            If dt.Rows.Count <> 0 AndAlso dt.Rows(0)("IPAdress").ToString <> "" AndAlso dt.Rows(0)("DBName").ToString <> "" Then
                IPAdress = SharedFunction.Decrypt(dt.Rows(0)("IPAdress"))
                DBName = SharedFunction.Decrypt(dt.Rows(0)("DBName"))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LoadFormCallCenter()
        RefreshIpAdress()
        Txt_PhoneNo.Visible = True
        txt_Addresess.Visible = True
    End Sub

    Private Sub EnterNoteDriveThru(ByVal TableNo As Integer)
        Using frm As New Frm_NoteDriveThru(TableNo)
            frm.ShowDialog()
        End Using
    End Sub
#End Region

#Region "Holds, splits and reservations"
    Private Sub DeleteRowsBecauseQtyEquealZero()
        For i As Integer = dtsAllTable.Tables(0).Rows.Count - 1 To 0 Step -1
            If Val(dtsAllTable.Tables(0).Rows(i)("Quantity").ToString) = 0 Then dtsAllTable.Tables(0).Rows.RemoveAt(i)
        Next
    End Sub

    Private Sub FillDataObjectHoldTable(ByVal TableNo As Integer)
        oHold_Table = New Hold_Table
        oHold_Table.hHold_Number = TableNo
        oHold_Table.hHold_Status = True
        oHold_Table.btnPrintProfoma = btnPrintProfoma
        oHold_Table.Cust_CarNumber = sCustomerCarNumber
        oHold_Table.CustomerID = Val(cmdCustumerName.SelectedValue)
        oHold_Table.hVisitorNo = hVisitorNo
        oHold_Table.UserID = UserID
    End Sub

    Private Sub AutomaticPending(ByVal btn As Button)
        tbBarCode.Focus()
    End Sub

    ''' <summary>
    ''' The title shows the held table and its waiter, or the plain title for a new order.
    ''' </summary>
    Private Sub ChangeFormTitle(ByVal IsNewOrder As Boolean, ByVal WaiterID As Integer)
        If _FormTitle Is Nothing Then _FormTitle = Me.Text
        Me.Text = If(IsNewOrder, _FormTitle, _FormTitle & " - " & HoldNumber & If(WaiterID > 0, " / " & WaiterID, ""))
    End Sub
    Private _FormTitle As String

    Private Sub FillImageOfSelectedCar()
        tbLastOdometer.Text = CustomerCars.GetLast_MasterInvoice_CustCarOdometer(sCustomerCarNumber)
    End Sub

    Private Sub DeletePreMasterInvoice()
        PreSalesInvoice.DeleteProformaMastaer()
    End Sub

    ''' <summary>
    ''' A split's paid part has left the table; what stays on it is held again.
    ''' </summary>
    Private Sub DealingWithCashAfterSplit()
        If IsSplitAndMarge Then DealingWithHoldTableFromSplit()
    End Sub

    Private Sub DealingWithHoldTableFromSplit()
        If nR_ID = -1 Then Exit Sub
        Dim Hold_Table As New Invoice
        Hold_Table.iTable_No = nR_ID
        Hold_Table.AddNew_SlaveTable(dtsAllTable.Tables(0), cmdCustumerName.Text, IsInvoiceWithService(), Invoice.GetMaxOrderNo(nR_ID), LocalBranchNo, CompID, -1)
    End Sub

    ''' <summary>
    ''' Adds the order to the reservation table nR_ID and prints it.
    ''' </summary>
    Private Sub AddItemToReservationTable()
        Dim Hold_Table As New Invoice
        Hold_Table.iTable_No = nR_ID
        HoldNumber = nR_ID
        Hold_Table.AddNew_SlaveTable(dtsAllTable.Tables(0), cmdCustumerName.Text, IIf(btn_Services.BackColor = Color.White, True, False), Invoice.GetMaxOrderNo(nR_ID), LocalBranchNo, CompID, -1)
        PrintCrystalReport.PrintHoldCrystalReport(dtsAllTable.Tables(0), nR_ID, IIf(cmdCustumerName.SelectedValue > 1, cmdCustumerName.Text, ""), Invoice.GetMaxOrderNo(nR_ID), LetterInTheHold)
        dtsAllTable.Tables(0).Rows.Clear()
    End Sub

    ''' <summary>
    ''' Loads the order of the reservation table nR_ID into the grid.
    ''' </summary>
    Private Sub ReadDataOfReservationTable()
        Dim Hold_Table As New Invoice
        Hold_Table.iTable_No = nR_ID
        HoldNumber = nR_ID
        dtsAllTable.Tables(0).Rows.Clear()
        FillInfoInvoiceToDtsAllTableInRestMain(Hold_Table.Get_DSlaveTable())
    End Sub

    ''' <summary>
    ''' Fills the grid with the lines of a saved invoice or table.
    ''' </summary>
    Private Sub FillInfoInvoiceToDtsAllTableInRestMain(ByVal dtSlave As DataTable)
        For Each src As DataRow In dtSlave.Rows
            Dim drow As DataRow = dtsAllTable.Tables(0).NewRow
            Dim qty As Double = Val(src("Qty").ToString)
            Dim price As Double = Val(src("Sell_Price").ToString)
            Dim tax As Double = Val(src("Tax_Per").ToString)
            Dim service As Double = Val(src("Service_Per").ToString)
            Dim discount As Double = Val(src("Discount_Per").ToString)
            drow("ItemName") = src("Ptoducts_Desc")
            drow("Barcode") = src("Item_Barcode")
            ' A line's click looks its item up by this, as a line copied in the grid keeps its barcode.
            drow("P_ID") = src("Item_Barcode")
            drow("Unit_No") = src("Unit_Price")
            drow("Quantity") = qty
            drow("SalePrice") = price
            drow("Tax") = tax
            drow("Services") = service
            drow("Discount") = discount
            drow("P_Cost") = If(IsDBNull(src("Item_Cost")), 0, src("Item_Cost"))
            drow("DiscountV") = price * discount * qty
            drow("ServicesV") = price * service * qty
            drow("TaxV") = price * (1 - discount) * tax * qty
            drow("UnitPriceWithTDS") = price * (1 - discount) * (1 + service) * (1 + tax)
            drow("TotalPrice") = drow("UnitPriceWithTDS") * qty
            ' No offer and no line picked yet: the return's repricing and its line picking read these.
            drow("OfferQty") = 0
            drow("OfferPrice") = 0
            drow("IsReplP1P2") = False
            dtsAllTable.Tables(0).Rows.Add(drow)
        Next
    End Sub
#End Region

#Region "Items and combos"
    Private Sub tbBarCode_KeyDown(sender As Object, e As KeyEventArgs) Handles tbBarCode.KeyDown
        If e.KeyCode = Keys.Enter Then AddProductToGVByBarcode(False)
    End Sub

    ''' <summary>
    ''' One more item of the combo, added as its item button would add it.
    ''' </summary>
    Private Sub DynamicAddItemsOfCombo_Click(ByVal sender As Object, ByVal e As EventArgs)
        DynamicButtonItems_Click(sender, e)
    End Sub

    Private Sub DynamicButtonAlternativesChoicesForSelectedCombo_Click(ByVal sender As Object, ByVal e As EventArgs)
        DynamicButtonItems_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the sizes and flavours of the item and adds the chosen one: the line takes the
    ''' picker's name, and the chosen flavours' prices on top of the item's price.
    ''' </summary>
    Private Sub GetTheFlavorsItemSize(ByVal ItemID As Object)
        modGame.nProductID = ItemID
        ' The picker adds the flavours' prices to this base, so its total is theirs alone.
        dMaxDiscountForSelectedItem = 0
        Using Frm_x As New frm_Flavors()
            Frm_x.ShowDialog()
            If Frm_x.bIsSaveClick AndAlso Frm_x.sNewBarcode <> "" Then
                tbBarCode.Text = Frm_x.sNewBarcode
                AddProductToGVByBarcode(False)
                Dim row As DataRow = dtsAllTable.Tables(0).Rows(SelectedRowIndex)
                Dim extra As Double = Val(Frm_x.TotalFlavors)
                row("ItemName") = Frm_x.sNewName
                row("SalePrice") += extra / (1 + row("Tax"))
                row("UnitPriceWithTDS") += extra
                row("TaxV") += row("Quantity") * (extra - extra / (1 + row("Tax")))
                row("TotalPrice") += row("Quantity") * extra
                MoneyRequired()
            End If
        End Using
    End Sub
#End Region

#Region "Printing and the cash box"
    Private Sub PrintTheLastInvoice(ByVal R_ID As Integer, ByVal CloseTable As Boolean, ByVal PosNo As Integer, ByVal InvoiceNo As Integer, ByVal PremiumTotal As Double)
        PrintCrystalReport.PrintTheLastInvoiceBySetting(OrderNumberingMethode, PrintToA4, PosNo, True, R_ID, CloseTable, CompanyIncludeTax, False, PremiumTotal, bSysIsAutoRepair, sCustomerCarNumber, InvoiceNo, -1)
    End Sub

    ''' <summary>
    ''' Prints the invoice that ProceduresPostAddingTheNewInvoice has just saved, from the copies it
    ''' made of its point, number and total; then the table is released as after an update's print.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        PrintTheLastInvoice(nR_ID, CloseTable, Xipoint_No, XiInv_No, XInvoiceTotal)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        nR_ID = -1
        CloseTable = False
    End Sub

    ''' <summary>
    ''' Prints the held order as a proforma.
    ''' </summary>
    Private Sub btnPrintProfoma_Click(sender As Object, e As EventArgs) Handles btn_PrintProfoma.Click
        If HoldNumber = -1 Then Exit Sub
        If PreSalesInvoice.InsertDataFromSlaveTableToPreInvoice(Hold_Table.Get_SlaveTableByHoldNo(HoldNumber)) Then
            PrintCrystalReport.PrintOrder_PriceWithoutTDSPre(LetterInTheHold, HoldNumber, CompanyIncludeTax, ifCustumerIsTaxFree, 0)
            PreSalesInvoice.DeleteProformaMastaer()
            PreSalesInvoice.DeleteProformaSales()
        End If
    End Sub

    ''' <summary>
    ''' The close cash's figures (its times, cash total and opening value) stay on one frmReceiptCash
    ''' from GetCashBox to the Z report that printZcash prints from them.
    ''' </summary>
    Private ReceiptCash As frmReceiptCash

    Private Function GetCashBox() As Double
        ReceiptCash = New frmReceiptCash
        GetCashBox = ReceiptCash.GetCashBox()
        ' The close saves the cash sales and returns that this count read.
        CashInvoice = ReceiptCash.CashInvoice
        RetSal = ReceiptCash.RetSal
    End Function

    Private Sub printZcash(ByVal userFdate, ByVal userTdate, ByVal userFtime, ByVal userTtime, ByVal Capten_No, ByVal Pno)
        Using ReceiptCash
            ReceiptCash.printZcash(userFdate, userTdate, userFtime, userTtime, Capten_No, Pno)
        End Using
    End Sub

    ''' <summary>
    ''' After a sale is queued, the screen is cleared for the next one.
    ''' </summary>
    Private Sub ResetParametersAndCloseCash()
        btnAllDelete()
        ClearCache()
        ResetLabels()
    End Sub
#End Region
End Class
