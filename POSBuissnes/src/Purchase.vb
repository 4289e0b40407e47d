Imports POSDataAccess
''' <summary>
''' Business layer for the purchase invoices. Every member hands its arguments to
''' PurchaseDataAccess, with the company and branch that the login screen set on
''' PrintCrystalReport. PNo is the number of the invoice being edited, 0 for a new one.
''' </summary>
Public Class Purchase
    ''' <summary>
    ''' Shared by the whole process, so once an edit sets it, every later save uses that number
    ''' until a caller puts it back to 0.
    ''' </summary>
    Public Shared Property PNo As Integer = 0

    Public Shared Function ConStrAccount() As String
        Return POSDataAccess.SharedModule.ConStrAccount
    End Function
    Public Shared Function GetPurchasesStore() As Integer
        ' PrintCrystalReport.r_CompID and r_BranchID are shared Integers that default to 0, so
        ' they must be set before any call in this class.
        Return PurchaseDataAccess.GetPurchasesStore(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetTransType() As DataTable
        Return PurchaseDataAccess.GetTransType()
    End Function
    Public Shared Function GetSlaveQTY(ByVal TransNo As Integer) As DataTable
        Return PurchaseDataAccess.GetSlaveQTY(TransNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetMaxPurchaseNo() As Integer
        Return PurchaseDataAccess.GetMaxPurchaseNo(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetMaxPurchasesNo() As Integer
        Return PurchaseDataAccess.GetMaxPurchasesNo(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Saves the invoice under PNo (a new one when PNo is 0) with the rows of dtInformation.
    ''' </summary>
    Public Shared Function AddNew_MasterPurchase(ByVal Cashier_No, ByVal point_No, ByVal Company_No, ByVal Branch_No, ByVal Store_No, ByVal Supplier_No, ByVal payment_type, ByVal Purchase_type_No, ByVal Purchase_Status_No, ByVal Tax_free_Card_No, ByVal Gift_Card_No, ByVal Cheque_No, ByVal Order_Type_No, ByVal Paid_Value, ByVal Change_Value, ByVal dtInformation, ByVal SupplierInvoiceNumber, ByVal Note, ByVal InvoiceWithTax, ByVal SalePriceWithTax, ByVal Sell_Date, ByVal NumDayCount, ByVal CS, ByVal ChangePI, ByVal PV_StoreNo, ByVal ReceivedStore, ByVal ifchangePrice) As Boolean
        ' IIf evaluates both branches, so the maximum is queried even when editing. Worked
        ' example: with PNo 0 and a maximum of 41 the invoice is saved as 42, and with PNo 17 it
        ' stays 17.
        Dim Purchase_No As Integer = IIf(PNo = 0, GetMaxPurchaseNo() + 1, PNo)
        ' The arguments are passed in a different order from this method's parameters:
        ' dtInformation follows InvoiceWithTax, ChangePI comes before Purchase_No, and a literal 0
        ' follows it. Keep this mapping when adding parameters.
        Return PurchaseDataAccess.AddNew_MasterPurchase(Cashier_No, point_No, Company_No, Branch_No, Store_No, Supplier_No, payment_type, Purchase_type_No, Purchase_Status_No, Tax_free_Card_No, Gift_Card_No, Cheque_No, Order_Type_No, Paid_Value, Change_Value, SupplierInvoiceNumber, Note, InvoiceWithTax, dtInformation, ChangePI, Purchase_No, 0, SalePriceWithTax, Sell_Date, NumDayCount, CS, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID, PV_StoreNo, ReceivedStore, ifchangePrice)
    End Function
    Public Shared Function AddNew_MasterPurchase2(ByVal Cashier_No, ByVal point_No, ByVal Company_No, ByVal Branch_No, ByVal Store_No, ByVal Supplier_No, ByVal payment_type, ByVal Purchase_type_No, ByVal Purchase_Status_No, ByVal Tax_free_Card_No, ByVal Gift_Card_No, ByVal Cheque_No, ByVal Order_Type_No, ByVal Paid_Value, ByVal Change_Value, ByVal dtInformation, ByVal SupplierInvoiceNumber, ByVal Note, ByVal InvoiceWithTax, ByVal SalePriceWithTax, ByVal Sell_Date, ByVal ChangePI, ByVal CS) As Boolean
        ' Unlike AddNew_MasterPurchase, PNo is passed as it is, with no maximum lookup, so a value
        ' of 0 reaches the data layer as 0. The shared company and branch are not passed here.
        Return PurchaseDataAccess.AddNew_MasterPurchase2(Cashier_No, point_No, Company_No, Branch_No, Store_No, Supplier_No, payment_type, Purchase_type_No, Purchase_Status_No, Tax_free_Card_No, Gift_Card_No, Cheque_No, Order_Type_No, Paid_Value, Change_Value, SupplierInvoiceNumber, Note, InvoiceWithTax, dtInformation, ChangePI, PNo, 0, SalePriceWithTax, Sell_Date, CS)
    End Function
    Public Shared Sub UdapteValuep(ByVal No)
        PurchaseDataAccess.UdapteValuep(No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Sub
    Public Shared Function PrintPurchases(ByVal Purchase_No As Integer) As DataTable
        Return PurchaseDataAccess.PrintPurchases(Purchase_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function dtAllMasterPurchasess() As DataTable
        ' Calls the data layer's full-search query, not dtMasterPurchases, so no extra condition
        ' can be added.
        Return PurchaseDataAccess.dtAllMasterPurchasesFullSearch(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' The data layer's text already holds a WHERE for the company and branch, so a condition that
    ''' starts with WHERE is joined to it with AND.
    ''' </summary>
    Public Shared Function dtMasterPurchasess(ByVal Cond As String) As DataTable
        ' Example: "  where Supplier_No = 3" is trimmed and matched without regard to case, and
        ' Substring(6) drops "where ", giving " AND Supplier_No = 3". A condition without a
        ' leading WHERE, or with a tab after it, passes unchanged. A Nothing condition throws.
        If Cond.TrimStart().StartsWith("WHERE ", StringComparison.OrdinalIgnoreCase) Then Cond = " AND " & Cond.TrimStart().Substring(6)
        Return PurchaseDataAccess.dtMasterPurchases(Cond, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function PurchaseBetweenDate(ByVal Date1 As Date, ByVal Date2 As Date, ByVal SelectOrDelete As Boolean) As DataTable
        Return PurchaseDataAccess.PurchaseBetweenDate(Date1, Date2, SelectOrDelete, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function nFlavorsLayer(ByVal nItemID, ByVal StoreNo) As DataTable
        Return PurchaseDataAccess.nFlavorsLayer(nItemID, StoreNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' These two are instance methods, unlike the rest, so a caller needs a Purchase object, yet
    ''' they still read the shared company and branch.
    ''' </summary>
    Public Function dtGetItemsOfGroup(ByVal SubCat_No, ByVal StoreNo, ByVal ReplaceP1P2) As DataTable
        Return PurchaseDataAccess.dtGetItemsOfGroup(SubCat_No, StoreNo, ReplaceP1P2, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Function dtGetItemsInformation(ByVal nGroupID, ByVal nItemID, ByVal StoreNo, ByVal SalePriceType, ByVal CompanyIncludeTax) As DataTable
        Return PurchaseDataAccess.dtGetItemsInformation(nGroupID, nItemID, StoreNo, SalePriceType, CompanyIncludeTax, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
End Class
