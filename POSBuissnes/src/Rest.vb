' Exposes a point-of-sale business layer over RestDataAcces. Most members forward their arguments
' to a RestDataAcces member and return its result unchanged. The members that do their own work
' are dtGetItemsOfGroup, which chooses a group query by price type, and the order-table routines:
' ResetTaxFree and ResetTaxFreeIfEBT clear tax columns row by row, and MoneyRequired sums an order
' into subtotal, discount, tax, service and total and then renumbers the rows. Instance members
' use the oRestDataAcces field. Shared members call shared RestDataAcces members or create a local
' RestDataAcces. The order routines change the rows of the DataTable passed in, so the caller sees
' the edits in its own table.
Imports POSDataAccess
Public Class Rest
    ''' <summary>
    ''' One data-access object is created for each Rest instance. Instance methods such as
    ''' dtGetItemsOfGroup, dtGetItemsOfAlter and the combo and flavor lookups share it. Shared
    ''' methods cannot reach this field.
    ''' </summary>
    Dim oRestDataAcces As New RestDataAcces

    Public Shared Function GetMaxInvoiceNo(CompID As Integer, BranchID As Integer) As Integer
        Return RestDataAcces.GetMaxInvoiceNo(CompID, BranchID)
    End Function

    Public Shared Function GetCustomerByID(P_Barcode As String, CompID As Integer, BranchID As Integer) As DataTable
        Return RestDataAcces.GetCustomerByID(P_Barcode, CompID, BranchID)
    End Function
    Public Shared Function GetProductByBarcoddeCust(P_Barcode As String, CompID As Integer, BranchID As Integer) As DataTable
        ' This is a shared method, so it cannot see the instance field. It creates its own
        ' RestDataAcces to call the instance method GetProductByBarcoddeCust.
        Dim oRestDataAcces As New RestDataAcces
        Return oRestDataAcces.GetProductByBarcoddeCust(P_Barcode, CompID, BranchID)
    End Function
    Public Shared Function GetItemInformationByBarcode(Barcode As String, CompID As Integer, BranchID As Integer) As DataTable
        Dim dtGetItemInformationByBarcde As DataTable
        dtGetItemInformationByBarcde = RestDataAcces.dtGetItemByBarcode(Barcode, CompID, BranchID)
        Return dtGetItemInformationByBarcde
    End Function
    Public Shared Function GetSalesStore() As Integer
        Return RestDataAcces.GetSalesStore()
    End Function

    ''' <summary>
    ''' bIsItemPerHour is forwarded untouched alongside the barcode. Any difference between hourly
    ''' and ordinary item lookups is decided in RestDataAcces.
    ''' </summary>
    Public Shared Function dtGetItemByBarcodeForReader(Barcode As String, bIsItemPerHour As Boolean, CompID As Integer, BranchID As Integer) As DataTable
        Dim dtGetItemInformationByBarcde As DataTable
        dtGetItemInformationByBarcde = RestDataAcces.dtGetItemByBarcodeForReader(Barcode, bIsItemPerHour, CompID, BranchID)
        Return dtGetItemInformationByBarcde
    End Function
    ''' <summary>
    ''' Typeprice is a String, but the cases are numbers, so the value is compared as a number: "2"
    ''' selects the price-2 query. Each case sends a different extra argument. Case 3 is the only
    ''' one that uses IsReplacePrice, and case 4 is the only one that uses Gifts_Valus; cases 1 and
    ''' 2 send only the group, visibility and IDs.
    ''' </summary>
    Public Function dtGetItemsOfGroup(SubCat_No As String, Typeprice As String, IsReplacePrice As Boolean, Gifts_Valus As Integer, IsVisibleInPurchases As Boolean, CompID As Integer, BranchID As Integer) As DataTable
        Dim dtResultOfItems As DataTable
        Select Case Typeprice
            Case 1
                dtResultOfItems = oRestDataAcces.dtGetItemsOfGroup(SubCat_No, IsVisibleInPurchases, CompID, BranchID)
            Case 2
                dtResultOfItems = oRestDataAcces.dtGetItemsOfGroupprice2(SubCat_No, IsVisibleInPurchases, CompID, BranchID)
            Case 3
                dtResultOfItems = oRestDataAcces.dtGetItemsOfGroupprice3(SubCat_No, IsReplacePrice, IsVisibleInPurchases, CompID, BranchID)
            Case 4
                dtResultOfItems = oRestDataAcces.dtGetItemsOfGroupprice4(SubCat_No, Gifts_Valus, IsVisibleInPurchases, CompID, BranchID)
            ' For any Typeprice other than 1 to 4, no query runs and dtResultOfItems is still
            ' Nothing when it is returned. Callers must be ready for a Nothing table.
            Case Else
        End Select
        Return dtResultOfItems
    End Function
    Public Shared Function GetPriceType(ActiveOfferPrice As Boolean) As DataTable

        Return RestDataAcces.GetPriceType(ActiveOfferPrice)

    End Function


    ''' <summary>
    ''' The argument order here is branch before company, the reverse of most other members.
    ''' RestDataAcces.GetGroupOfItems receives them in that same order.
    ''' </summary>
    Public Shared Function dtGetGroupOfItems(BranchNo As Integer, CompID As Integer) As DataTable
        Return RestDataAcces.GetGroupOfItems(BranchNo, CompID)
    End Function

    Public Shared Function IsVisibleInPurchases(ButtonGroupID As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Return RestDataAcces.IsVisibleInPurchases(ButtonGroupID, CompID, BranchID)
    End Function
    Public Shared Function GetGroupOfPurchasesItems(CompID As Integer, BranchID As Integer) As DataTable
        Return RestDataAcces.GetGroupOfPurchasesItems(CompID, BranchID)
    End Function
    Public Function dtGetItemsOfAlter(Barcod As String, CompID As Integer, BranchID As Integer) As DataTable
        Return oRestDataAcces.dtGetItemsOfAlter(Barcod, CompID, BranchID)
    End Function
    ''' <summary>
    ''' TopValue and CurrentValue are forwarded as given. Any paging or limiting based on them
    ''' happens in RestDataAcces.GetTopTenGroupOfItems.
    ''' </summary>
    Public Shared Function dtGetTopTenGroupOfItems(TopValue As Integer, CurrentValue As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Return RestDataAcces.GetTopTenGroupOfItems(TopValue, CurrentValue, CompID, BranchID)
    End Function

    Public Function dtGetItemsInformation(SubCat_No, P_ID, CompID, BranchID) As DataTable
        ' The parameters are untyped (Object) and are passed through as they are. This method also
        ' builds a local RestDataAcces, which hides the oRestDataAcces field inside this method.
        Dim oRestDataAcces As New RestDataAcces
        Dim ResultItemInformation As DataTable
        ResultItemInformation = oRestDataAcces.dtGetItemsInformation(SubCat_No, P_ID, CompID, BranchID)
        Return ResultItemInformation
    End Function
    Public Function dtGetAlternativesChoicesForSelectedCombo(SubCat_No As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim dt As DataTable
        dt = oRestDataAcces.dtGetAlternativesChoicesForSelectedCombo(SubCat_No, CompID, BranchID)
        Return dt
    End Function
    Public Function dtGetItemsInformationOfCombo(P_ID As String) As DataTable
        Dim dt As DataTable
        dt = oRestDataAcces.dtGetItemsInformationOfCombo(P_ID)
        Return dt
    End Function

    Public Function nFlavorsLayer(P_ID As String, CompID As Integer, BranchID As Integer) As DataTable
        Dim dt As DataTable
        dt = oRestDataAcces.nFlavorsLayer(P_ID, CompID, BranchID)
        Return dt
    End Function
    Public Function dtGetItemsOfCombo(Sub_Group_ID As Integer) As DataTable
        Dim dt As DataTable
        dt = oRestDataAcces.dtGetItemsOfCombo(Sub_Group_ID)
        Return dt
    End Function

    ''' <summary>
    ''' The defaults LayerIndex -1 and Levelno 1 are always forwarded, so callers that omit them get
    ''' the data layer's handling of those two values.
    ''' </summary>
    Public Function dtGetFlavorsInformation(ProductID As String, CompID As Integer, BranchID As Integer,
                                            Optional LayerIndex As Integer = -1, Optional Levelno As Integer = 1) As DataTable
        Dim dt As DataTable
        dt = oRestDataAcces.dtGetFlavorsInformation(ProductID, CompID, BranchID, LayerIndex, Levelno)
        Return dt
    End Function
    ''' <summary>
    ''' Barcode, FromSalse and both IDs are untyped. ShowingFlavorsAutomatic is not one of this
    ''' method's parameters, yet it is inserted as the second argument, between Barcode and
    ''' FromSalse.
    ''' </summary>
    Public Shared Function Get_CountOfFlavorsItem(Barcode, FromSalse, CompID, BranchID) As DataTable
        Dim dt As DataTable
        dt = RestDataAcces.Get_CountOfFlavorsItem(Barcode, ShowingFlavorsAutomatic, FromSalse, CompID, BranchID)
        Return dt
    End Function
    Public Shared Function SearchAboutItemsByPartOfName(sItemName As String, bTypeOfSearchIsFullSearch As Boolean, CompID As Integer, BranchID As Integer) As DataTable
        Dim dtSearchResult As DataTable
        Return dtSearchResult
    End Function
    ''' <summary>
    ''' All eleven values are forwarded in their declared order. ShowProduct and ShowCost default to
    ''' True when the caller leaves them out.
    ''' </summary>
    Public Shared Function SearchAboutItemsByPartOfNo(sItemName As String, bTypeOfSearchIsFullSearch As Boolean, WithTax As Boolean, SalePriceType As Integer, BranchNo As Integer, CategoriesChk As Boolean, ComCategories As Integer, Note As String, CompID As Integer, Optional ShowProduct As Boolean = True, Optional ShowCost As Boolean = True) As DataTable
        Return RestDataAcces.SearchAboutItemsByPartOfNo(sItemName, bTypeOfSearchIsFullSearch, WithTax, SalePriceType, BranchNo, CategoriesChk, ComCategories, Note, CompID, ShowProduct, ShowCost)
    End Function
    ''' <summary>
    ''' This variant takes no Note and no ShowProduct or ShowCost flags. It otherwise forwards the
    ''' same search arguments, in the same order, to SearchAboutItemsByPartOfNoExl2.
    ''' </summary>
    Public Shared Function SearchAboutItemsByPartOfNoExl2(sItemName As String, bTypeOfSearchIsFullSearch As Boolean, WithTax As Boolean, SalePriceType As Integer, BranchNo As Integer, CategoriesChk As Boolean, ComCategories As Integer, CompID As Integer) As DataTable
        Return RestDataAcces.SearchAboutItemsByPartOfNoExl2(sItemName, bTypeOfSearchIsFullSearch, WithTax, SalePriceType, BranchNo, CategoriesChk, ComCategories, CompID)
    End Function
    ''' <summary>
    ''' For each order row, TaxV is first subtracted from TotalPrice, and then TaxV and Tax are set
    ''' to 0. The subtraction must come first, or it would remove 0. Example: TotalPrice 11.5 with
    ''' TaxV 1.5 becomes 10 with TaxV 0. A second call on the same table changes no totals, because
    ''' TaxV is already 0. The row changes act on the caller's table.
    ''' </summary>
    Public Shared Sub ResetTaxFree(ByRef dtOrderInformation As DataTable)
        ' For an empty table nothing is touched.
        If dtOrderInformation.Rows.Count > 0 Then
            For i As Integer = 0 To dtOrderInformation.Rows.Count - 1
                With dtOrderInformation.Rows(i)
                    .Item("TotalPrice") -= dtOrderInformation.Rows(i)("TaxV")
                    dtOrderInformation.Rows(i)("TaxV") = 0
                    dtOrderInformation.Rows(i)("Tax") = 0
                End With
            Next
        End If
    End Sub
    ''' <summary>
    ''' This clears TaxV and Tax only on rows whose EBT value is true. Unlike ResetTaxFree, it
    ''' leaves TotalPrice as it is, so any tax already included in TotalPrice stays there.
    ''' </summary>
    Public Shared Sub ResetTaxFreeIfEBT(ByRef dtOrderInformation As DataTable)
        If dtOrderInformation.Rows.Count > 0 Then
            For i As Integer = 0 To dtOrderInformation.Rows.Count - 1
                ' The EBT cell is used directly as the If condition, so each row's value must
                ' convert to Boolean.
                If (dtOrderInformation.Rows(i)("EBT")) Then
                    dtOrderInformation.Rows(i)("TaxV") = 0
                    dtOrderInformation.Rows(i)("Tax") = 0
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The function recomputes order totals from scratch on each call, then renumbers IndexRow.
    ''' TotalTax counts TaxV only for customers who are not tax-free, while dTotalTax always counts
    ''' it, so the caller gets both the charged tax and the full tax amount. dTotalPrice is not
    ''' zeroed first because it is fully assigned after the loop.
    ''' </summary>
    Public Shared Sub MoneyRequired(ByRef dtOrderInformaion As DataTable, ByRef dTotalDiscountOnAllItem As Double,
     ByRef TotalTax As Double, ByRef TotalService As Double, ByRef dSubTotalMoney As Double, ByRef dTotalTax As Double,
                                    ByRef dTotalPrice As Double, ifCustumerIsTaxFree As Boolean)
        dTotalDiscountOnAllItem = 0
        TotalTax = 0
        TotalService = 0
        dSubTotalMoney = 0
        dTotalTax = 0
        Dim dTotalAfterDiscountWithTaxV As Double
        For i As Integer = 0 To dtOrderInformaion.Rows.Count - 1
            ' The line takes each row's SalePrice times Quantity, parses that product back through
            ' Val, and adds it to the subtotal. Example: price 10 and quantity 2 add 20.
            dSubTotalMoney = dSubTotalMoney + Val(dtOrderInformaion.Rows(i)("SalePrice") * dtOrderInformaion.Rows(i)("Quantity"))
            ' Discount, tax and service are summed as stored amounts (DiscountV, TaxV, ServicesV).
            ' They are not recomputed from rates here, so they must already be current in each
            ' row.
            dTotalDiscountOnAllItem += dtOrderInformaion.Rows(i)("DiscountV")
            If ifCustumerIsTaxFree = False Then
                TotalTax += dtOrderInformaion.Rows(i)("TaxV")
            End If
            dTotalTax += dtOrderInformaion.Rows(i)("TaxV")
            TotalService += dtOrderInformaion.Rows(i)("ServicesV")
        Next
        ' Formatting with "N3" and assigning the text back to the Double rounds the subtotal to
        ' three decimals. For example, 20.12345 becomes 20.123.
        dSubTotalMoney = dSubTotalMoney.ToString("N3")
        dTotalAfterDiscountWithTaxV = dSubTotalMoney - dTotalDiscountOnAllItem + TotalTax
        ' total = subtotal − discount + service + charged tax. Worked case: subtotal 20, DiscountV
        ' 2, ServicesV 1, TaxV 1.8 gives 20.8. For a tax-free customer it gives 19.0, while
        ' dTotalTax still reports 1.8.
        dTotalPrice = ((dSubTotalMoney) - (dTotalDiscountOnAllItem)) + (TotalService) + (TotalTax)
        ' IndexRow is rewritten 1-based in current row order, so three rows become 1, 2, 3. This
        ' also applies after rows have been removed or reordered.
        For i As Integer = 0 To dtOrderInformaion.Rows.Count - 1
            dtOrderInformaion.Rows(i)("IndexRow") = i + 1
        Next
    End Sub
    Public Shared Function SelectAllStores(BranchNo As Integer) As DataTable
        Return RestDataAcces.SelectAllStores(BranchNo)
    End Function

    Public Shared Function GetBranches() As DataTable
        Return RestDataAcces.GetBranches()
    End Function
    Public Shared Function GetPosNo(CompID As Integer, BranchID As Integer) As Integer
        Return RestDataAcces.GetPosNo(CompID, BranchID)
    End Function
    Public Shared Function UpdateScreenTransaction(ScreenNo As Integer) As Integer
        Return RestDataAcces.UpdateScreenTransaction(ScreenNo)
    End Function
    Public Shared Function ChangeScreenTransaction(ScreenNo As Integer) As Integer
        Return RestDataAcces.ChangeScreenTransaction(ScreenNo)
    End Function
    Public Shared Function GetScreenTransactions(ScreenNo As Integer) As Integer
        Return RestDataAcces.GetScreenTransactions(ScreenNo)
    End Function
    Public Shared Function SelectAllBranchsStores(BranchNo As Integer, CompID As Integer) As DataTable
        Return RestDataAcces.SelectAllBranchsStores(BranchNo, CompID)
    End Function
    ''' <summary>
    ''' InvoiceNo and both IDs are untyped here. GetInvoiceDataByInvNo below types the IDs as
    ''' Integer but keeps InvoiceNo as Object.
    ''' </summary>
    Public Shared Function GetSlaveDataByInvNo(InvoiceNo, CompID, BranchID) As DataTable
        Return RestDataAcces.GetSlaveDataByInvNo(InvoiceNo, CompID, BranchID)
    End Function
    Public Shared Function GetInvoiceDataByInvNo(InvoiceNo As Object, CompID As Integer, BranchID As Integer) As DataTable
        Return RestDataAcces.GetInvoiceDataByInvNo(InvoiceNo, CompID, BranchID)
    End Function

    ''' <summary>
    ''' The target server is chosen by the _ConstrServer connection string. The outlet, branch and
    ''' company IDs are passed as strings, alongside a separate Short local branch ID.
    ''' </summary>
    Public Shared Function TransInvoiceToServer(ByVal outletID As String, ByVal BranchID As String,
                            ByVal _ConstrServer As String, CompID As String, LocalBranchID As Short) As Integer
        Return RestDataAcces.TransInvoiceToServer(outletID, BranchID, _ConstrServer, CompID, LocalBranchID)
    End Function
    ''' <summary>
    ''' This takes the same arguments as TransInvoiceToServer and forwards them in the same order,
    ''' but to TransHoldToServer.
    ''' </summary>
    Public Shared Function TransHoldToServer(ByVal outletID As String, ByVal BranchID As String,
                            ByVal _ConstrServer As String, CompID As String, LocalBranchID As Short) As Integer
        Return RestDataAcces.TransHoldToServer(outletID, BranchID, _ConstrServer, CompID, LocalBranchID)
    End Function
    Public Shared Function TransInvoiceToServerByAPI(_ConStrServer As String) As DataTable
        Return RestDataAcces.TransInvoiceToServerByAPI(_ConStrServer)
    End Function
    Public Shared Function InvoiceNotTrans(outletID As String) As DataTable
        Return RestDataAcces.InvoiceNotTrans(outletID)
    End Function

    Public Shared Function GetPWDBtnSplit(UserId As Integer, CompID As Integer, BranchID As Integer) As String
        Return RestDataAcces.GetPWDBtnSplit(UserId, CompID, BranchID)
    End Function
    ''' <summary>
    ''' The public name is plural, but it calls RestDataAcces.GetSalesCard.
    ''' </summary>
    Public Shared Function GetSalesCards() As DataTable
        Return RestDataAcces.GetSalesCard
    End Function

    ''' <summary>
    ''' With no declared return type, the result is an Object. The argument order changes when
    ''' forwarding: OPointNo and OBranchNo, both defaulting to -1, are passed before CompID.
    ''' </summary>
    Public Shared Function AddNew_MultiPayments(PayID As Integer, Inv_No As Integer, DtPaymentType As DataTable, CompID As Integer, Optional OPointNo As Integer = -1, Optional OBranchNo As Integer = -1)
        Return RestDataAcces.AddNew_MultiPayments(PayID, Inv_No, DtPaymentType, OPointNo, OBranchNo, CompID)
    End Function
    ''' <summary>
    ''' Like AddNew_MultiPayments, this has no declared return type, so whatever DeleteMultiPayment
    ''' returns comes back as Object.
    ''' </summary>
    Public Shared Function DeleteMultiPayment(InvNo As Integer, CompID As Integer, BranchID As Integer)
        Return RestDataAcces.DeleteMultiPayment(InvNo, CompID, BranchID)
    End Function
    Public Shared Function dtAllPaymentsTypesMulti() As DataTable
        Return RestDataAcces.dtAllPaymentsTypesMulti
    End Function
    Public Shared Function dtAllPaymentsTypesCards() As DataTable
        Return RestDataAcces.dtAllPaymentsTypesCards
    End Function
    Public Shared Function MyInfo() As String
        Return RestDataAcces.MyInfo()
    End Function
    Public Shared Function BackupInfo() As String
        Return RestDataAcces.BackupInfo()
    End Function

    Public Shared Function GetCustomerInfo() As DataTable
        Return RestDataAcces.GetCustomerInfo()
    End Function

    ''' <summary>
    ''' ClientVersion defaults to the text "0" when the caller gives none. It is forwarded with the
    ''' server connection string and the branch ID.
    ''' </summary>
    Public Shared Sub SaveCstomerInfoInServer(_conStrServer As String, BranchID As Integer, Optional ClientVersion As String = "0")
        RestDataAcces.SaveCstomerInfoInServer(_conStrServer, BranchID, ClientVersion)
    End Sub

    ''' <summary>
    ''' InvNo is untyped and defaults to -1. That default is passed on to GetInv as is.
    ''' </summary>
    Public Shared Function GetInv(Optional InvNo = -1) As DataTable
        Return RestDataAcces.GetInv(InvNo)
    End Function
    ''' <summary>
    ''' When omitted, the invoice number defaults to -1 and the outlet and branch default to empty
    ''' strings. All three are Object and are forwarded in order.
    ''' </summary>
    Public Shared Function InsertInv(Optional InvNo As Object = -1, Optional OutLet_ID As Object = "", Optional Branch_ID As Object = "") As DataTable
        Return RestDataAcces.InsertInv(InvNo, OutLet_ID, Branch_ID)
    End Function
    Public Shared Function Add_TblInvNotTrans() As DataTable
        Return RestDataAcces.Add_TblInvNotTrans()
    End Function
    ''' <summary>
    ''' All thirteen service and maintenance values are forwarded in the declared order. The Boolean
    ''' result is whatever CustomerService_Server reports.
    ''' </summary>
    Public Shared Function CustomerService_Server(Outlet_ID As String, branch_id As String, Notes As String, Opr As Integer, ServiceDate As Date, Id As Integer, WithMaintance As Boolean, Duration As Decimal, MaintanceState As Long, MaintanceCost As Decimal, AnnulMaintence As Decimal, MaintStartDate As Date, MaitanceEndDate As Date) As Boolean
        Return RestDataAcces.CustomerService_Server(Outlet_ID, branch_id, Notes, Opr, ServiceDate, Id, WithMaintance, Duration, MaintanceState, MaintanceCost, AnnulMaintence, MaintStartDate, MaitanceEndDate)
    End Function
    Public Shared Function Get_MaintanceCost_Server(Outlet_ID As String, branch_id As String) As DataTable
        Return RestDataAcces.Get_MaintanceCost_Server(Outlet_ID, branch_id)
    End Function
    ''' <summary>
    ''' Unlike Get_MaintanceCost_Server above, this overload takes the server connection string from
    ''' the caller.
    ''' </summary>
    Public Shared Function Get_CustomerService_Server(V_conStrServer As String, Outlet_ID As String, branch_id As String) As DataTable
        Return RestDataAcces.Get_CustomerService_Server(V_conStrServer, Outlet_ID, branch_id)
    End Function

    Public Shared Function Get_CustomerService_ServerBetweenDates(Outlet_ID, branch_id, DateFrom, DateTo) As DataTable
        Return RestDataAcces.Get_CustomerService_ServerBetweenDates(Outlet_ID, branch_id, DateFrom, DateTo)
    End Function
    Public Shared Function GetBrunchCompNote(Optional BrunchNo As Integer = 0) As DataTable
        Return RestDataAcces.GetBrunchCompNote(BrunchNo)
    End Function
    Public Shared Function Get_Branches_Server(Optional CompNm As String = "") As DataTable
        Return RestDataAcces.Get_Branches_Server(CompNm)
    End Function

    ''' <summary>
    ''' The payer's name, zip, method, type, amount, card number, card expiry and key are all passed
    ''' as strings. The response text from RestDataAcces is returned unchanged.
    ''' </summary>
    Public Shared Function POSTPayment(_firstname As String, _lastname As String, _zip As String, _paymentMethod As String,
           _type As String, _amount As String, _ccnumber As String, _ccexp As String, CustomerOrOurSecutyKey As String) As String
        Return RestDataAcces.POSTPayment(_firstname, _lastname, _zip, _paymentMethod, _type, _amount, _ccnumber, _ccexp, CustomerOrOurSecutyKey)
    End Function
    ''' <summary>
    ''' This returns the text that RestDataAcces.GetResponceCode gives for a numeric response code.
    ''' </summary>
    Public Shared Function GetResponceCode(ResponceCode As Integer) As String
        Return RestDataAcces.GetResponceCode(ResponceCode)
    End Function

    ''' <summary>
    ''' All 31 card-transaction fields are forwarded in exactly the declared order. Adding or
    ''' reordering a field means changing this signature and the call below together.
    ''' </summary>
    Public Shared Function Add_CardTransaction(ID As Integer,
        response As Integer, responsetext As String, authcode As Integer, transactionid As Long, avsresponse As String,
        cvvresponse As String, orderid As Integer, type As String,
        response_code As Integer, Register As Integer, MerchantID As String,
        TerminalID As String, Account As String, CardType As Integer,
        TranDatSource As String, CardHolder As String, ApprovalCode As Integer,
        AppLabel As String, EntryMethod As String, TotalAmount As Decimal,
        AuthMode As String, AID As String, TVR As String, IAD As String, TSI As Integer, ARC As Integer, Signatur As String,
        Zip As Integer, cvv As Integer, BillingAdress As String) As Boolean
        Return RestDataAcces.Add_CardTransaction(ID, response, responsetext, authcode, transactionid, avsresponse, cvvresponse, orderid, type, response_code, Register,
                                                 MerchantID, TerminalID, Account, CardType, TranDatSource, CardHolder, ApprovalCode, AppLabel, EntryMethod,
                                                 TotalAmount, AuthMode, AID, TVR, IAD, TSI, ARC, Signatur, Zip, cvv, BillingAdress)
    End Function
    ''' <summary>
    ''' The given text is handed to RestDataAcces.WriteOnLogFile. Where and how it is written is
    ''' decided there.
    ''' </summary>
    Public Shared Sub WriteOnLogFile(myData As String)
        RestDataAcces.WriteOnLogFile(myData)
    End Sub

    Public Shared Function Get_CardTransaction() As DataTable
        Return RestDataAcces.Get_CardTransaction()
    End Function
    Public Shared Function Get_TotalPrvService_Server(Outlet_ID As String, branch_id As String) As DataTable
        Return RestDataAcces.Get_TotalPrvService_Server(Outlet_ID, branch_id)
    End Function

    ''' <summary>
    ''' The server connection string comes first, then the outlet and branch, then the operation
    ''' code, amount, date, notes and record ID, in the same order as forwarded.
    ''' </summary>
    Public Shared Function MaintenaceCost_Server(V_ConstrServer As String, Outlet_ID As String, branch_id As String, Opr As Integer, RecievedAmount As Decimal, DateRecievedAmount As Date, Notes As String, Id As Integer) As Boolean
        Return RestDataAcces.MaintenaceCost_Server(V_ConstrServer, Outlet_ID, branch_id, Opr, RecievedAmount, DateRecievedAmount, Notes, Id)
    End Function

    Public Shared Function Get_MaitenaceCost_Server(V_ConstrServer As String, Outlet_ID As String, branch_id As String) As DataTable
        Return RestDataAcces.Get_MaitenaceCost_Server(V_ConstrServer, Outlet_ID, branch_id)
    End Function
    ''' <summary>
    ''' The date of the last invoice is passed in, and the Short status code from RestDataAcces is
    ''' returned unchanged.
    ''' </summary>
    Public Shared Function CheckTransferData(LastInv As Date) As Short
        Return RestDataAcces.CheckTransferData(LastInv)
    End Function
    Public Shared Function CheckForInternetConnection() As Boolean

        Return RestDataAcces.CheckForInternetConnection()
    End Function

    ''' <summary>
    ''' This is a separate connectivity check from CheckForInternetConnection, for use at login.
    ''' Both return the data layer's Boolean directly.
    ''' </summary>
    Public Shared Function CheckForInternetConnectionOnLogin() As Boolean

        Return RestDataAcces.CheckForInternetConnectionOnLogin()
    End Function

    ''' <summary>
    ''' The file path goes to CheckTransferDataOnReast, and its Boolean result is returned.
    ''' </summary>
    Public Shared Function CheckTransferDataOnReast(filePath As String) As Boolean

        Return RestDataAcces.CheckTransferDataOnReast(filePath)

    End Function


End Class
