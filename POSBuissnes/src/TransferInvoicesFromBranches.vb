' Forwards each request to the shared method of the same name, in one case a differently named
' one, on POSDataAccess.TransferInvoicesFromBranchesData, adding no logic, state or error handling
' of its own. The Get methods take a connection string and return branch rows as DataTables. The
' GetMax methods return values whose types match, or implicitly convert to, the Max parameters of
' the Get methods, so one result can be fed into the next call. The Transfer methods each take one
' record's field values. Many parameters have no As clause, so they are Object and reach the data
' layer's types only by run-time conversion.
Imports System.Data.SqlClient
Imports POSDataAccess.TransferInvoicesFromBranchesData

''' <summary>
''' Holds only Shared functions, so callers use it without an instance; nothing here catches
''' exceptions, so any error raised by the data layer reaches the caller unchanged.
''' </summary>
Public Class TransferInvoicesFromBranches

    ''' <summary>
    ''' MaxInvDate is a DateTime, the same type GetMaxBranchInvoiceNo returns, so that result can be
    ''' passed straight in without conversion; CS, Branch and CompID go through untouched.
    ''' </summary>
    Public Shared Function GetBranchInvoices(ByVal CS As String, ByVal MaxInvDate As DateTime, ByVal Branch As Integer, ByVal CompID As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetBranchInvoices(CS, MaxInvDate, Branch, CompID)
    End Function

    ''' <summary>
    ''' Returns a DateTime despite its name and takes no connection string, so the database it reads
    ''' is fixed inside the data layer. PosNo is a String here while GetPosNo returns an Integer, so
    ''' passing that result converts, for example, 3 to "3".
    ''' </summary>
    Public Shared Function GetMaxBranchInvoiceNo(ByVal PosNo As String, ByVal CompID As Integer) As DateTime
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetMaxBranchInvoiceNo(PosNo, CompID)
    End Function

    ''' <summary>
    ''' The Integer returned fits the PosNo parameters of GetBranchInvoiceDetails and
    ''' GetBranchRetInvoices directly, with no conversion.
    ''' </summary>
    Public Shared Function GetPosNo(ByVal Cs As String, ByVal BranchNo As Integer) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetPosNo(Cs, BranchNo)
    End Function

    ''' <summary>
    ''' InvNo is a String while PosNo is an Integer; the pair is forwarded unchanged along with the
    ''' connection string Cs.
    ''' </summary>
    Public Shared Function GetBranchInvoiceDetails(ByVal Cs As String, ByVal InvNo As String, ByVal PosNo As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetBranchInvoiceDetails(Cs, InvNo, PosNo)
    End Function

    ''' <summary>
    ''' All 32 parameters are untyped Object values forwarded in the same order, so their positions
    ''' must match the data-layer signature exactly; adding or reordering a field means editing both
    ''' lists together. Company_No and CompID are separate arguments and both are passed on.
    ''' </summary>
    Public Shared Function TransferInvoice(ByVal Invoice_No, ByVal Sell_Date, ByVal Sell_Time, ByVal Print_copy, ByVal Cashier_No, ByVal point_No, ByVal Company_No, ByVal Branch_No, ByVal Store_No, ByVal Customer_No, ByVal Year, ByVal payment_type_No, ByVal Invoice_Status_No, ByVal Delivery_Man_No, ByVal Capten_No, ByVal Tax_free_Card_No, ByVal Gift_Card_No, ByVal Cheque_No, ByVal Delivery_Status_No, ByVal Order_Type_No, ByVal Paid_Value, ByVal Payment_Value, ByVal ReservationTable_ID, ByVal CardType, ByVal PointValue, ByVal waterID, ByVal Cust_CarNumber, ByVal CarOdometer, ByVal VisitorNo, ByVal TransctionnID, ByVal CompID, ByVal dtInformation) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.TransferInvoice(Invoice_No, Sell_Date, Sell_Time, Print_copy, Cashier_No, point_No, Company_No, Branch_No, Store_No, Customer_No, Year, payment_type_No, Invoice_Status_No, Delivery_Man_No, Capten_No, Tax_free_Card_No, Gift_Card_No, Cheque_No, Delivery_Status_No, Order_Type_No, Paid_Value, Payment_Value, ReservationTable_ID, CardType, PointValue, waterID, Cust_CarNumber, CarOdometer, VisitorNo, TransctionnID, CompID, dtInformation)
    End Function

    ''' <summary>
    ''' MaxRetInvNo is a String, unlike the DateTime bound GetBranchInvoices takes for sales
    ''' invoices.
    ''' </summary>
    Public Shared Function GetBranchRetInvoices(ByVal CS As String, ByVal MaxRetInvNo As String, ByVal PosNo As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetBranchRetInvoices(CS, MaxRetInvNo, PosNo)
    End Function

    ''' <summary>
    ''' Returns an Integer keyed by Branch_No alone, with no connection string or company.
    ''' GetBranchRetInvoices expects MaxRetInvNo as a String, so an implicit conversion turns, for
    ''' example, 57 into "57".
    ''' </summary>
    Public Shared Function GetMaxBranchRetInvoiceNo(ByVal Branch_No As Integer) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetMaxBranchRetInvoiceNo(Branch_No)
    End Function

    ''' <summary>
    ''' Takes BranchNo where GetBranchInvoiceDetails takes PosNo, so return details and sale details
    ''' are keyed by different identifiers.
    ''' </summary>
    Public Shared Function GetBranchRetInvoiceDetails(ByVal Cs As String, ByVal RetInvNo As String, ByVal BranchNo As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetBranchRetInvoiceDetails(Cs, RetInvNo, BranchNo)
    End Function

    ''' <summary>
    ''' Unlike TransferInvoice, every scalar here is typed String, including the return date and
    ''' time, so values arrive in the data layer already as text. dtInformation is the only
    ''' DataTable argument.
    ''' </summary>
    Public Shared Function TransferRetInvoice(ByVal Master_No As String, ByVal Return_Date As String, ByVal Return_Time As String, ByVal Cashier_No As String, ByVal point_No As String, ByVal Company_No As String, ByVal Branch_No As String, ByVal Store_No As String, ByVal ReferanceInvoiceNo As String, ByVal CustomerNo As String, ByVal PayType As String, ByVal CardType As String, ByVal dtInformation As DataTable) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.TransferRetInvoice(Master_No, Return_Date, Return_Time, Cashier_No, point_No, Company_No, Branch_No, Store_No, ReferanceInvoiceNo, CustomerNo, PayType, CardType, dtInformation)
    End Function

    ''' <summary>
    ''' Returns an Integer while GetBranchCust takes MaxCustNo as a String, so passing the result
    ''' across converts, for example, 120 to "120".
    ''' </summary>
    Public Shared Function GetMaxBranchCustNo(ByVal PosNo As String, ByVal CompID As Integer) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetMaxBranchCustNo(PosNo, CompID)
    End Function

    ''' <summary>
    ''' Combines the connection string CS with a String MaxCustNo, an Integer PosNo and CompID, all
    ''' forwarded unchanged.
    ''' </summary>
    Public Shared Function GetBranchCust(ByVal CS As String, ByVal MaxCustNo As String, ByVal PosNo As Integer, ByVal CompID As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetBranchCust(CS, MaxCustNo, PosNo, CompID)
    End Function

    ''' <summary>
    ''' Every argument is an untyped Object forwarded positionally. BranchID and BranchIDCallCenter
    ''' are two distinct values and must not be swapped, because nothing here checks their order.
    ''' </summary>
    Public Shared Function TransferCust(ByVal Cust_ID, ByVal Cust_Grp_No, ByVal Cust_SSN, ByVal Cust_Name, ByVal Cust_Phone, ByVal Cust_Fax, ByVal Cust_Address, ByVal Cust_Email, ByVal Notes, ByVal Contact_Person, ByVal Contact_SSN, ByVal Contact_Mobile, ByVal Contact_Email, ByVal Cust_Max, ByVal Cust_Status_No, ByVal Discount, ByVal Cust_Pay_Type, ByVal NeedStamp, ByVal TaxType, ByVal PriceType, ByVal Client_Identifier_ID, ByVal Register_Date, ByVal PointsCard, ByVal StartDate, ByVal EndDate, ByVal Phone2, ByVal CityID, ByVal RegionID, ByVal BranchID, ByVal ExpirationCard, ByVal CVV2, ByVal country_ID, ByVal ZIP_ID, ByVal ApiVendor_id, ByVal BranchIDCallCenter, ByVal CompID) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.TransferCust(Cust_ID, Cust_Grp_No, Cust_SSN, Cust_Name, Cust_Phone, Cust_Fax, Cust_Address, Cust_Email, Notes, Contact_Person, Contact_SSN, Contact_Mobile, Contact_Email, Cust_Max, Cust_Status_No, Discount, Cust_Pay_Type, NeedStamp, TaxType, PriceType, Client_Identifier_ID, Register_Date, PointsCard, StartDate, EndDate, Phone2, CityID, RegionID, BranchID, ExpirationCard, CVV2, country_ID, ZIP_ID, ApiVendor_id, BranchIDCallCenter, CompID)
    End Function

    Public Shared Function GetBranchUsers(ByVal Cs As String, ByVal BranchID As Integer, ByVal CompID As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetBranchUsers(Cs, BranchID, CompID)
    End Function

    ''' <summary>
    ''' Unlike the neighbouring branch readers, this takes no CompID and passes only the connection
    ''' string and BranchID.
    ''' </summary>
    Public Shared Function GetProducts(ByVal Cs As String, ByVal BranchID As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetProducts(Cs, BranchID)
    End Function

    ''' <summary>
    ''' Forwards each user field as an untyped Object in the same positions; CompID then BranchID
    ''' come last, matching the other Transfer methods for users.
    ''' </summary>
    Public Shared Function TransferUsers(ByVal Users_ID, ByVal User_Login_Name, ByVal User_Pw, ByVal User_Full_Name, ByVal User_Group_No, ByVal User_Status, ByVal Language_ID, ByVal Phone_No, ByVal Email_Address, ByVal Address, ByVal User_Birthdate, ByVal Hired_Date, ByVal img_Path, ByVal EndShift, ByVal CompID, ByVal BranchID) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.TransferUsers(Users_ID, User_Login_Name, User_Pw, User_Full_Name, User_Group_No, User_Status, Language_ID, Phone_No, Email_Address, Address, User_Birthdate, Hired_Date, img_Path, EndShift, CompID, BranchID)
    End Function

    ''' <summary>
    ''' This signature orders its parameters as Cs, BranchID, Usersdt, CompID, but the data-layer
    ''' call receives Cs, Usersdt, CompID, BranchID. Callers follow this signature, so that mapping
    ''' must be kept if either side changes.
    ''' </summary>
    Public Shared Function GetBranchUsersPermissions(ByVal Cs As String, ByVal BranchID As Integer, ByVal Usersdt As DataTable, ByVal CompID As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetBranchUsersPermissions(Cs, Usersdt, CompID, BranchID)
    End Function

    ''' <summary>
    ''' The long run of password, Allow flag and setting arguments is forwarded positionally as
    ''' untyped Objects; a shift of one position would store a value under the wrong permission
    ''' without any compile-time error.
    ''' </summary>
    Public Shared Function TransferUsersPermissions(ByVal User_ID, ByVal StaffMeals_Password, ByVal Sample_Password, ByVal ReturnProduct_Password, ByVal DeleteItemOfGrid_Password, ByVal OpenCash_Password, ByVal Wasted_Password, ByVal MaxDiscoun_Per, ByVal AllowOpenCash, ByVal AllowStaffOperation, ByVal AllowSampleOperation, ByVal AllowReturnProductOperation, ByVal AllowWastedOperation, ByVal AllowDiscounOperation, ByVal PrintInvoice, ByVal AllowPrintInvoice, ByVal AllowPremissionsEdit, ByVal AllowPremissionDelete, ByVal AllowPremissionAdd, ByVal ReceiptVouchaers, ByVal AllowReceiptVouchaers, ByVal PWAddNewItem, ByVal AllowAddNewItem, ByVal PrintProforma, ByVal AllowPrintProforma, ByVal ChangePrice, ByVal AllowChangePrice, ByVal AllowEDitPriceCustomer, ByVal AllowChangeSalePrice, ByVal PasswordChangeSalePrice, ByVal ChangeTotal, ByVal PrintGiftVoucher, ByVal OnlyReturnProcess, ByVal AddIssues, ByVal AddPurchases, ByVal AddReceipts, ByVal AddReturnPurchases, ByVal AddTransfer, ByVal PrintBarcode, ByVal ExitFromSalesScreen, ByVal GetBackup, ByVal PasswordDeleteItems, ByVal OperSalesReport, ByVal ChangePermitions, ByVal AllowManufacturingQty, ByVal Gifts, ByVal Gifts_Valus, ByVal ReceivablesSales, ByVal ShowStoreSale, ByVal ShowProducts, ByVal CaptenBackgroundHoldColor, ByVal CaptenNameHoldColor, ByVal PWDBtnSplit, ByVal PwdChangeQty, ByVal NoRePrintInvoices, ByVal CompID, ByVal BranchID) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.TransferUsersPermissions(User_ID, StaffMeals_Password, Sample_Password, ReturnProduct_Password, DeleteItemOfGrid_Password, OpenCash_Password, Wasted_Password, MaxDiscoun_Per, AllowOpenCash, AllowStaffOperation, AllowSampleOperation, AllowReturnProductOperation, AllowWastedOperation, AllowDiscounOperation, PrintInvoice, AllowPrintInvoice, AllowPremissionsEdit, AllowPremissionDelete, AllowPremissionAdd, ReceiptVouchaers, AllowReceiptVouchaers, PWAddNewItem, AllowAddNewItem, PrintProforma, AllowPrintProforma, ChangePrice, AllowChangePrice, AllowEDitPriceCustomer, AllowChangeSalePrice, PasswordChangeSalePrice, ChangeTotal, PrintGiftVoucher, OnlyReturnProcess, AddIssues, AddPurchases, AddReceipts, AddReturnPurchases, AddTransfer, PrintBarcode, ExitFromSalesScreen, GetBackup, PasswordDeleteItems, OperSalesReport, ChangePermitions, AllowManufacturingQty, Gifts, Gifts_Valus, ReceivablesSales, ShowStoreSale, ShowProducts, CaptenBackgroundHoldColor, CaptenNameHoldColor, PWDBtnSplit, PwdChangeQty, NoRePrintInvoices, CompID, BranchID)
    End Function

    Public Shared Function GetBranchCustomersGroup(ByVal Cs As String, ByVal BranchID As Integer, ByVal CompID As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetBranchCustomersGroup(Cs, BranchID, CompID)
    End Function

    ''' <summary>
    ''' Calls the data-layer method GetMainCategory, whose name differs from this wrapper's name.
    ''' </summary>
    Public Shared Function GetBranchMainCategory(ByVal Cs As String, ByVal BranchID As Integer, ByVal CompID As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetMainCategory(Cs, BranchID, CompID)
    End Function

    ''' <summary>
    ''' Forwards Cs, BranchID and CompID in the same order as the other branch readers.
    ''' </summary>
    Public Shared Function GetPoints(ByVal Cs As String, ByVal BranchID As Integer, ByVal CompID As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetPoints(Cs, BranchID, CompID)
    End Function

    Public Shared Function GetSubCategory(ByVal Cs As String, ByVal BranchID As Integer, ByVal CompID As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetSubCategory(Cs, BranchID, CompID)
    End Function

    Public Shared Function GetStore(ByVal Cs As String, ByVal BranchID As Integer, ByVal CompID As Integer) As DataTable
        Return POSDataAccess.TransferInvoicesFromBranchesData.GetStore(Cs, BranchID, CompID)
    End Function

    ''' <summary>
    ''' CompID comes last here, after BranchID, which is the opposite order from
    ''' TransferMAinCategory and TransferUsers.
    ''' </summary>
    Public Shared Function TransferCustGroup(ByVal Cust_Group_ID, ByVal Cust_Group_Name, ByVal Cust_Group_Status, ByVal Cust_Group_Discount, ByVal Cust_Group_NameEng, ByVal IsSyriaCust, ByVal BranchID, ByVal CompID) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.TransferCustGroup(Cust_Group_ID, Cust_Group_Name, Cust_Group_Status, Cust_Group_Discount, Cust_Group_NameEng, IsSyriaCust, BranchID, CompID)
    End Function

    ''' <summary>
    ''' Takes CompID before BranchID; both are untyped, so swapping them at a call site would
    ''' compile and only show up in the stored data.
    ''' </summary>
    Public Shared Function TransferMAinCategory(ByVal Cat_ID, ByVal Cat_ADesc, ByVal Cat_EDesc, ByVal CompID, ByVal BranchID) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.TransferMAinCategory(Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID)
    End Function

    ''' <summary>
    ''' No return type is declared, so this returns Object holding whatever the data layer returns,
    ''' unlike the Integer-typed Transfer methods.
    ''' </summary>
    Public Shared Function TransferSubCategory(ByVal subCatID, ByVal SubCatADesc, ByVal SubCatEDesc, ByVal CatNo, ByVal SubCatImage, ByVal SubCatPrinter, ByVal SecondaryPrinter, ByVal IsCombo, ByVal MainCategory_ID, ByVal IsVisible, ByVal IsVisibleInPurchases, ByVal CompId, ByVal BranchId)
        Return POSDataAccess.TransferInvoicesFromBranchesData.TransferSubCategory(subCatID, SubCatADesc, SubCatEDesc, CatNo, SubCatImage, SubCatPrinter, SecondaryPrinter, IsCombo, MainCategory_ID, IsVisible, IsVisibleInPurchases, CompId, BranchId)
    End Function

    ''' <summary>
    ''' BranchNo and CompID come last, in that order, as untyped Objects.
    ''' </summary>
    Public Shared Function TransferStores(ByVal StoreID, ByVal StoreAName, ByVal StoreEName, ByVal StoreAddress, ByVal StorePhone1, ByVal StorePhone2, ByVal Notes, ByVal SalesStore, ByVal PurchasesStore, ByVal CostAccount, ByVal BranchNo, ByVal CompID) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.TransferStores(StoreID, StoreAName, StoreEName, StoreAddress, StorePhone1, StorePhone2, Notes, SalesStore, PurchasesStore, CostAccount, BranchNo, CompID)
    End Function

    ''' <summary>
    ''' This five-argument overload has typed parameters and takes server, branch IP and branch
    ''' database names rather than product field values. Overload resolution picks it purely by
    ''' argument count against the 37-argument version.
    ''' </summary>
    Public Shared Function TransferProduct(ByVal BranchID As Integer, ByVal CompID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.TransferProduct(BranchID, CompID, DBNameServer, BranchIP, BranchDBNm)
    End Function

    ''' <summary>
    ''' Field-by-field overload; every argument is an untyped Object forwarded positionally to the
    ''' data-layer TransferProduct.
    ''' </summary>
    Public Shared Function TransferProduct(ByVal P_ID, ByVal P_SubCat_No, ByVal P_Barcode, ByVal p_SrlNo, ByVal P_ADesc, ByVal P_Unit_No, ByVal P_Cat_No, ByVal P_Store_No, ByVal P_Tax, ByVal P_Price1, ByVal P_Price2, ByVal P_Price3, ByVal P_Services, ByVal P_Discount, ByVal P_Current_Qnty, ByVal P_Min_Qnty, ByVal P_Max_Qnty, ByVal P_Notes, ByVal P_Start_Qty, ByVal P_Cost, ByVal P_Points, ByVal P_EDesc, ByVal P_IsActive, ByVal Product_Quantity, ByVal IsScale, ByVal UpperDiscount, ByVal firstCost, ByVal lastcost, ByVal LowerCost, ByVal HeightCost, ByVal SupplierNo, ByVal ValidPeriod, ByVal QtyLessThanZero, ByVal ManufacturingQty, ByVal Deducted_expense, ByVal DateValidPeriod, ByVal P_IsVisible) As Integer
        Return POSDataAccess.TransferInvoicesFromBranchesData.TransferProduct(P_ID, P_SubCat_No, P_Barcode, p_SrlNo, P_ADesc, P_Unit_No, P_Cat_No, P_Store_No, P_Tax, P_Price1, P_Price2, P_Price3, P_Services, P_Discount, P_Current_Qnty, P_Min_Qnty, P_Max_Qnty, P_Notes, P_Start_Qty, P_Cost, P_Points, P_EDesc, P_IsActive, Product_Quantity, IsScale, UpperDiscount, firstCost, lastcost, LowerCost, HeightCost, SupplierNo, ValidPeriod, QtyLessThanZero, ManufacturingQty, Deducted_expense, DateValidPeriod, P_IsVisible)
    End Function

    ''' <summary>
    ''' Declares no return type, so it returns Object. Unlike the other Transfer methods, it
    ''' converts each argument explicitly with CStr or CInt before forwarding. CInt rounds halves to
    ''' even, so a BranchNo of 2.5 becomes 2 and 3.5 becomes 4, and a non-numeric string raises
    ''' InvalidCastException here rather than in the data layer.
    ''' </summary>
    Public Shared Function TransferPoints(ByVal Point_ID, ByVal Point_AName, ByVal Point_EName, ByVal BranchNo, ByVal ComputerName, ByVal InstanceName, ByVal DataBaseName, ByVal Password, ByVal AnyDesk_Address, ByVal TeamViewer_Address, ByVal Other_Address, ByVal CompID)
        Return POSDataAccess.TransferInvoicesFromBranchesData.TransferPoints(CStr(Point_ID), CStr(Point_AName), CStr(Point_EName), CInt(BranchNo), CStr(ComputerName), CStr(InstanceName), CStr(DataBaseName), CStr(Password), CStr(AnyDesk_Address), CStr(TeamViewer_Address), CStr(Other_Address), CInt(CompID))
    End Function
End Class
