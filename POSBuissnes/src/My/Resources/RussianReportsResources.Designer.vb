Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class RussianReportsResources
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("POSBuissnes.RussianReportsResources", GetType(RussianReportsResources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property lblAccountant() As String
            Get
                Return ResourceManager.GetString("lblAccountant", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblAccountNo() As String
            Get
                Return ResourceManager.GetString("lblAccountNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblAddress() As String
            Get
                Return ResourceManager.GetString("lblAddress", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblAdmin() As String
            Get
                Return ResourceManager.GetString("lblAdmin", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblAdress() As String
            Get
                Return ResourceManager.GetString("lblAdress", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblallcopyrightsreserved() As String
            Get
                Return ResourceManager.GetString("lblallcopyrightsreserved", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblAllPricesincludestax() As String
            Get
                Return ResourceManager.GetString("lblAllPricesincludestax", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblAmount() As String
            Get
                Return ResourceManager.GetString("lblAmount", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblAvrCost() As String
            Get
                Return ResourceManager.GetString("lblAvrCost", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblBank() As String
            Get
                Return ResourceManager.GetString("lblBank", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblBarcode() As String
            Get
                Return ResourceManager.GetString("lblBarcode", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblBeginValue() As String
            Get
                Return ResourceManager.GetString("lblBeginValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblBeing() As String
            Get
                Return ResourceManager.GetString("lblBeing", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblBouns() As String
            Get
                Return ResourceManager.GetString("lblBouns", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCarNumber() As String
            Get
                Return ResourceManager.GetString("lblCarNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCarsReportsByCustomerDate() As String
            Get
                Return ResourceManager.GetString("lblCarsReportsByCustomerDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCarType() As String
            Get
                Return ResourceManager.GetString("lblCarType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCash() As String
            Get
                Return ResourceManager.GetString("lblCash", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCashier() As String
            Get
                Return ResourceManager.GetString("lblCashier", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCashierAllUser() As String
            Get
                Return ResourceManager.GetString("lblCashierAllUser", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCashInDrawer() As String
            Get
                Return ResourceManager.GetString("lblCashInDrawer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCashinDrawwer() As String
            Get
                Return ResourceManager.GetString("lblCashinDrawwer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCh() As String
            Get
                Return ResourceManager.GetString("lblCh", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCheckNo() As String
            Get
                Return ResourceManager.GetString("lblCheckNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCost() As String
            Get
                Return ResourceManager.GetString("lblCost", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCostumerName() As String
            Get
                Return ResourceManager.GetString("lblCostumerName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCOUNTRY() As String
            Get
                Return ResourceManager.GetString("lblCOUNTRY", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCQty() As String
            Get
                Return ResourceManager.GetString("lblCQty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCredit() As String
            Get
                Return ResourceManager.GetString("lblCredit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCreditReport() As String
            Get
                Return ResourceManager.GetString("lblCreditReport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCuctomerName() As String
            Get
                Return ResourceManager.GetString("lblCuctomerName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCURRENCY() As String
            Get
                Return ResourceManager.GetString("lblCURRENCY", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCurrentQty() As String
            Get
                Return ResourceManager.GetString("lblCurrentQty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCustAddress() As String
            Get
                Return ResourceManager.GetString("lblCustAddress", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCustomerAdd() As String
            Get
                Return ResourceManager.GetString("lblCustomerAdd", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCustomerCredit() As String
            Get
                Return ResourceManager.GetString("lblCustomerCredit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCustomerName() As String
            Get
                Return ResourceManager.GetString("lblCustomerName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCustomerPhone() As String
            Get
                Return ResourceManager.GetString("lblCustomerPhone", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCustPhone() As String
            Get
                Return ResourceManager.GetString("lblCustPhone", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDate() As String
            Get
                Return ResourceManager.GetString("lblDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDATE1() As String
            Get
                Return ResourceManager.GetString("lblDATE1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDateOfExchange() As String
            Get
                Return ResourceManager.GetString("lblDateOfExchange", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDebit() As String
            Get
                Return ResourceManager.GetString("lblDebit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDelivery() As String
            Get
                Return ResourceManager.GetString("lblDelivery", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDeliveryHash() As String
            Get
                Return ResourceManager.GetString("lblDeliveryHash", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDepartmentTotal() As String
            Get
                Return ResourceManager.GetString("lblDepartmentTotal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDescr() As String
            Get
                Return ResourceManager.GetString("lblDescr", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDetailedmaterialssalesreports() As String
            Get
                Return ResourceManager.GetString("lblDetailedmaterialssalesreports", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDifferantValue() As String
            Get
                Return ResourceManager.GetString("lblDifferantValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDinar() As String
            Get
                Return ResourceManager.GetString("lblDinar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDIPS() As String
            Get
                Return ResourceManager.GetString("lblDIPS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDiscount() As String
            Get
                Return ResourceManager.GetString("lblDiscount", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDISCOUNT1() As String
            Get
                Return ResourceManager.GetString("lblDISCOUNT1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDiscountpoint() As String
            Get
                Return ResourceManager.GetString("lblDiscountpoint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDocNo() As String
            Get
                Return ResourceManager.GetString("lblDocNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDocType() As String
            Get
                Return ResourceManager.GetString("lblDocType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDRINKS() As String
            Get
                Return ResourceManager.GetString("lblDRINKS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDriverName() As String
            Get
                Return ResourceManager.GetString("lblDriverName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDUEDATE() As String
            Get
                Return ResourceManager.GetString("lblDUEDATE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblePointValue() As String
            Get
                Return ResourceManager.GetString("lblePointValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblExpairyDate() As String
            Get
                Return ResourceManager.GetString("lblExpairyDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblExpensesReport() As String
            Get
                Return ResourceManager.GetString("lblExpensesReport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblExpensesReportByGroup() As String
            Get
                Return ResourceManager.GetString("lblExpensesReportByGroup", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblExpensesType() As String
            Get
                Return ResourceManager.GetString("lblExpensesType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblExpensesValue() As String
            Get
                Return ResourceManager.GetString("lblExpensesValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblExpiredin() As String
            Get
                Return ResourceManager.GetString("lblExpiredin", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblFils() As String
            Get
                Return ResourceManager.GetString("lblFils", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblFirstInv() As String
            Get
                Return ResourceManager.GetString("lblFirstInv", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblFor() As String
            Get
                Return ResourceManager.GetString("lblFor", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblFraction() As String
            Get
                Return ResourceManager.GetString("lblFraction", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblFrom() As String
            Get
                Return ResourceManager.GetString("lblFrom", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblFromDate() As String
            Get
                Return ResourceManager.GetString("lblFromDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblFromTime() As String
            Get
                Return ResourceManager.GetString("lblFromTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblGiftcard() As String
            Get
                Return ResourceManager.GetString("lblGiftcard", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblGiftValue() As String
            Get
                Return ResourceManager.GetString("lblGiftValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblGiftVoucher() As String
            Get
                Return ResourceManager.GetString("lblGiftVoucher", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblGROSSSALES() As String
            Get
                Return ResourceManager.GetString("lblGROSSSALES", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblGroupName() As String
            Get
                Return ResourceManager.GetString("lblGroupName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblhashCategories() As String
            Get
                Return ResourceManager.GetString("lblhashCategories", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblHashDeliveryOrder() As String
            Get
                Return ResourceManager.GetString("lblHashDeliveryOrder", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblhashItemsOfCategories() As String
            Get
                Return ResourceManager.GetString("lblhashItemsOfCategories", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblHashTaxFree() As String
            Get
                Return ResourceManager.GetString("lblHashTaxFree", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblHAVEANICEDAY() As String
            Get
                Return ResourceManager.GetString("lblHAVEANICEDAY", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblINTERNATIONALMONTHLYSALESREPORT() As String
            Get
                Return ResourceManager.GetString("lblINTERNATIONALMONTHLYSALESREPORT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblInvNo() As String
            Get
                Return ResourceManager.GetString("lblInvNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblInvoice() As String
            Get
                Return ResourceManager.GetString("lblInvoice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblInvoiceDate() As String
            Get
                Return ResourceManager.GetString("lblInvoiceDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblInvoiceNo() As String
            Get
                Return ResourceManager.GetString("lblInvoiceNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblInvoiceNumber() As String
            Get
                Return ResourceManager.GetString("lblInvoiceNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblInvoiceTime() As String
            Get
                Return ResourceManager.GetString("lblInvoiceTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblJD() As String
            Get
                Return ResourceManager.GetString("lblJD", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblJor10() As String
            Get
                Return ResourceManager.GetString("lblJor10", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblJordan() As String
            Get
                Return ResourceManager.GetString("lblJordan", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblJordanianDinars() As String
            Get
                Return ResourceManager.GetString("lblJordanianDinars", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblLastInv() As String
            Get
                Return ResourceManager.GetString("lblLastInv", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblLessLimitOfRequestOfProductinPurcasesStore() As String
            Get
                Return ResourceManager.GetString("lblLessLimitOfRequestOfProductinPurcasesStore", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblManager() As String
            Get
                Return ResourceManager.GetString("lblManager", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblMinQty() As String
            Get
                Return ResourceManager.GetString("lblMinQty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblMONTH() As String
            Get
                Return ResourceManager.GetString("lblMONTH", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblMONTHLYTOTAL() As String
            Get
                Return ResourceManager.GetString("lblMONTHLYTOTAL", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblMr() As String
            Get
                Return ResourceManager.GetString("lblMr", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblMrs() As String
            Get
                Return ResourceManager.GetString("lblMrs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblNet() As String
            Get
                Return ResourceManager.GetString("lblNet", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblNETSALES() As String
            Get
                Return ResourceManager.GetString("lblNETSALES", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblNetSalesPeriod() As String
            Get
                Return ResourceManager.GetString("lblNetSalesPeriod", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblNetSalesReport() As String
            Get
                Return ResourceManager.GetString("lblNetSalesReport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblNetTaxPeriod() As String
            Get
                Return ResourceManager.GetString("lblNetTaxPeriod", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblNote() As String
            Get
                Return ResourceManager.GetString("lblNote", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblNumberofitems() As String
            Get
                Return ResourceManager.GetString("lblNumberofitems", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblOf10() As String
            Get
                Return ResourceManager.GetString("lblOf10", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblOf13() As String
            Get
                Return ResourceManager.GetString("lblOf13", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblOf16() As String
            Get
                Return ResourceManager.GetString("lblOf16", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblOf20() As String
            Get
                Return ResourceManager.GetString("lblOf20", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblOf4() As String
            Get
                Return ResourceManager.GetString("lblOf4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblOf8() As String
            Get
                Return ResourceManager.GetString("lblOf8", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblOrderTotal() As String
            Get
                Return ResourceManager.GetString("lblOrderTotal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblOTHERmboRetailGC() As String
            Get
                Return ResourceManager.GetString("lblOTHERmboRetailGC", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblP() As String
            Get
                Return ResourceManager.GetString("lblP", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblPaid() As String
            Get
                Return ResourceManager.GetString("lblPaid", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblPaymentType() As String
            Get
                Return ResourceManager.GetString("lblPaymentType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblPayType() As String
            Get
                Return ResourceManager.GetString("lblPayType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblPhone() As String
            Get
                Return ResourceManager.GetString("lblPhone", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblPointHash() As String
            Get
                Return ResourceManager.GetString("lblPointHash", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblPointNumber() As String
            Get
                Return ResourceManager.GetString("lblPointNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblPRETZELS() As String
            Get
                Return ResourceManager.GetString("lblPRETZELS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblPrice() As String
            Get
                Return ResourceManager.GetString("lblPrice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblProformaInvoice() As String
            Get
                Return ResourceManager.GetString("lblProformaInvoice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblPURCHASESTaxReport() As String
            Get
                Return ResourceManager.GetString("lblPURCHASESTaxReport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblQty() As String
            Get
                Return ResourceManager.GetString("lblQty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReceiptsCashValue() As String
            Get
                Return ResourceManager.GetString("lblReceiptsCashValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReceiptsnotCashValue() As String
            Get
                Return ResourceManager.GetString("lblReceiptsnotCashValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReceiptsValue() As String
            Get
                Return ResourceManager.GetString("lblReceiptsValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReceiptVoucher() As String
            Get
                Return ResourceManager.GetString("lblReceiptVoucher", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReceivedfromMrMrs() As String
            Get
                Return ResourceManager.GetString("lblReceivedfromMrMrs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblrecipientssignature() As String
            Get
                Return ResourceManager.GetString("lblrecipientssignature", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReminder() As String
            Get
                Return ResourceManager.GetString("lblReminder", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReportsalesofproducts() As String
            Get
                Return ResourceManager.GetString("lblReportsalesofproducts", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReportTotalCredit() As String
            Get
                Return ResourceManager.GetString("lblReportTotalCredit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReportTotalDebit() As String
            Get
                Return ResourceManager.GetString("lblReportTotalDebit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblRequesteditems() As String
            Get
                Return ResourceManager.GetString("lblRequesteditems", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblRequestTime() As String
            Get
                Return ResourceManager.GetString("lblRequestTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblRespected() As String
            Get
                Return ResourceManager.GetString("lblRespected", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReturn() As String
            Get
                Return ResourceManager.GetString("lblReturn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReturnDate() As String
            Get
                Return ResourceManager.GetString("lblReturnDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReturnNo() As String
            Get
                Return ResourceManager.GetString("lblReturnNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReturnProductsReport() As String
            Get
                Return ResourceManager.GetString("lblReturnProductsReport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReturnSales() As String
            Get
                Return ResourceManager.GetString("lblReturnSales", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblReturnTime() As String
            Get
                Return ResourceManager.GetString("lblReturnTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblRevolvingBalance() As String
            Get
                Return ResourceManager.GetString("lblRevolvingBalance", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblROYALTYDUE() As String
            Get
                Return ResourceManager.GetString("lblROYALTYDUE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblROYALTYPERCENTAGE() As String
            Get
                Return ResourceManager.GetString("lblROYALTYPERCENTAGE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSales() As String
            Get
                Return ResourceManager.GetString("lblSales", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSalesProductbyAlternative() As String
            Get
                Return ResourceManager.GetString("lblSalesProductbyAlternative", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSalesProductbygroup() As String
            Get
                Return ResourceManager.GetString("lblSalesProductbygroup", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSalesTaxReport() As String
            Get
                Return ResourceManager.GetString("lblSalesTaxReport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSellPrice() As String
            Get
                Return ResourceManager.GetString("lblSellPrice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblService() As String
            Get
                Return ResourceManager.GetString("lblService", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSoldQty() As String
            Get
                Return ResourceManager.GetString("lblSoldQty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblStaffexpensesReport() As String
            Get
                Return ResourceManager.GetString("lblStaffexpensesReport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblStartDay() As String
            Get
                Return ResourceManager.GetString("lblStartDay", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblStatementOfAccount() As String
            Get
                Return ResourceManager.GetString("lblStatementOfAccount", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblStore() As String
            Get
                Return ResourceManager.GetString("lblStore", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSTORENAME() As String
            Get
                Return ResourceManager.GetString("lblSTORENAME", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSTORENUMBER() As String
            Get
                Return ResourceManager.GetString("lblSTORENUMBER", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSubs() As String
            Get
                Return ResourceManager.GetString("lblSubs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSubTotal() As String
            Get
                Return ResourceManager.GetString("lblSubTotal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSUBTOTAL1() As String
            Get
                Return ResourceManager.GetString("lblSUBTOTAL1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSummary() As String
            Get
                Return ResourceManager.GetString("lblSummary", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSummarySuGroup() As String
            Get
                Return ResourceManager.GetString("lblSummarySuGroup", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSupplier() As String
            Get
                Return ResourceManager.GetString("lblSupplier", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSupplierName() As String
            Get
                Return ResourceManager.GetString("lblSupplierName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTax() As String
            Get
                Return ResourceManager.GetString("lblTax", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTaxNo() As String
            Get
                Return ResourceManager.GetString("lblTaxNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lbltaxvalue() As String
            Get
                Return ResourceManager.GetString("lbltaxvalue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblThash() As String
            Get
                Return ResourceManager.GetString("lblThash", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTime() As String
            Get
                Return ResourceManager.GetString("lblTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTipAmount() As String
            Get
                Return ResourceManager.GetString("lblTipAmount", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTo() As String
            Get
                Return ResourceManager.GetString("lblTo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblToDate() As String
            Get
                Return ResourceManager.GetString("lblToDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblToStore() As String
            Get
                Return ResourceManager.GetString("lblToStore", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotal() As String
            Get
                Return ResourceManager.GetString("lblTotal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTOTAL1() As String
            Get
                Return ResourceManager.GetString("lblTOTAL1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalBalance() As String
            Get
                Return ResourceManager.GetString("lblTotalBalance", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalCost() As String
            Get
                Return ResourceManager.GetString("lblTotalCost", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalCredit() As String
            Get
                Return ResourceManager.GetString("lblTotalCredit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalDebit() As String
            Get
                Return ResourceManager.GetString("lblTotalDebit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalDelevery() As String
            Get
                Return ResourceManager.GetString("lblTotalDelevery", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalExpenses() As String
            Get
                Return ResourceManager.GetString("lblTotalExpenses", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalOfSales() As String
            Get
                Return ResourceManager.GetString("lblTotalOfSales", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalOfTax() As String
            Get
                Return ResourceManager.GetString("lblTotalOfTax", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalPaid() As String
            Get
                Return ResourceManager.GetString("lblTotalPaid", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalPayments() As String
            Get
                Return ResourceManager.GetString("lblTotalPayments", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalPrice() As String
            Get
                Return ResourceManager.GetString("lblTotalPrice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalprofits() As String
            Get
                Return ResourceManager.GetString("lblTotalprofits", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalPurch() As String
            Get
                Return ResourceManager.GetString("lblTotalPurch", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalRecepit() As String
            Get
                Return ResourceManager.GetString("lblTotalRecepit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalRerurnsCost() As String
            Get
                Return ResourceManager.GetString("lblTotalRerurnsCost", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalRerurnsValue() As String
            Get
                Return ResourceManager.GetString("lblTotalRerurnsValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalReturnValue() As String
            Get
                Return ResourceManager.GetString("lblTotalReturnValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalROfSales() As String
            Get
                Return ResourceManager.GetString("lblTotalROfSales", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalROfTax() As String
            Get
                Return ResourceManager.GetString("lblTotalROfTax", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalSales() As String
            Get
                Return ResourceManager.GetString("lblTotalSales", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalSum() As String
            Get
                Return ResourceManager.GetString("lblTotalSum", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotaltax() As String
            Get
                Return ResourceManager.GetString("lblTotaltax", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalTaxof10() As String
            Get
                Return ResourceManager.GetString("lblTotalTaxof10", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalTaxof13() As String
            Get
                Return ResourceManager.GetString("lblTotalTaxof13", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalTaxof16() As String
            Get
                Return ResourceManager.GetString("lblTotalTaxof16", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalTaxof20() As String
            Get
                Return ResourceManager.GetString("lblTotalTaxof20", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalTaxof4() As String
            Get
                Return ResourceManager.GetString("lblTotalTaxof4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalTaxof8() As String
            Get
                Return ResourceManager.GetString("lblTotalTaxof8", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalValueof0() As String
            Get
                Return ResourceManager.GetString("lblTotalValueof0", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalValueof10() As String
            Get
                Return ResourceManager.GetString("lblTotalValueof10", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalValueof13() As String
            Get
                Return ResourceManager.GetString("lblTotalValueof13", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalValueof16() As String
            Get
                Return ResourceManager.GetString("lblTotalValueof16", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalValueof20() As String
            Get
                Return ResourceManager.GetString("lblTotalValueof20", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalValueof4() As String
            Get
                Return ResourceManager.GetString("lblTotalValueof4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalValueof8() As String
            Get
                Return ResourceManager.GetString("lblTotalValueof8", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalValueOfInvoice() As String
            Get
                Return ResourceManager.GetString("lblTotalValueOfInvoice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblToTime() As String
            Get
                Return ResourceManager.GetString("lblToTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTransType() As String
            Get
                Return ResourceManager.GetString("lblTransType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblType() As String
            Get
                Return ResourceManager.GetString("lblType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblUnitPrice() As String
            Get
                Return ResourceManager.GetString("lblUnitPrice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblUnitPriceAF() As String
            Get
                Return ResourceManager.GetString("lblUnitPriceAF", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblUnitPriceAV() As String
            Get
                Return ResourceManager.GetString("lblUnitPriceAV", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblUser() As String
            Get
                Return ResourceManager.GetString("lblUser", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblUserName() As String
            Get
                Return ResourceManager.GetString("lblUserName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblValidApproved() As String
            Get
                Return ResourceManager.GetString("lblValidApproved", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblValue() As String
            Get
                Return ResourceManager.GetString("lblValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblValuebeforeta() As String
            Get
                Return ResourceManager.GetString("lblValuebeforeta", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblValueinwords() As String
            Get
                Return ResourceManager.GetString("lblValueinwords", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblVAT() As String
            Get
                Return ResourceManager.GetString("lblVAT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblVNo() As String
            Get
                Return ResourceManager.GetString("lblVNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblVoucerNo() As String
            Get
                Return ResourceManager.GetString("lblVoucerNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblYEAR() As String
            Get
                Return ResourceManager.GetString("lblYEAR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblZReadingNo() As String
            Get
                Return ResourceManager.GetString("lblZReadingNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamAllCustomer() As String
            Get
                Return ResourceManager.GetString("ParamAllCustomer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamCancel() As String
            Get
                Return ResourceManager.GetString("ParamCancel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamDelivery() As String
            Get
                Return ResourceManager.GetString("ParamDelivery", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamOrder() As String
            Get
                Return ResourceManager.GetString("ParamOrder", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamOrderHash() As String
            Get
                Return ResourceManager.GetString("ParamOrderHash", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamPaidTable() As String
            Get
                Return ResourceManager.GetString("ParamPaidTable", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamStatusOfHold() As String
            Get
                Return ResourceManager.GetString("ParamStatusOfHold", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamStatusOfHoldAdd() As String
            Get
                Return ResourceManager.GetString("ParamStatusOfHoldAdd", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamStatusOfHoldDel() As String
            Get
                Return ResourceManager.GetString("ParamStatusOfHoldDel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamTable() As String
            Get
                Return ResourceManager.GetString("ParamTable", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamTableHash() As String
            Get
                Return ResourceManager.GetString("ParamTableHash", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamTakeAway() As String
            Get
                Return ResourceManager.GetString("ParamTakeAway", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParamTaxNumber() As String
            Get
                Return ResourceManager.GetString("ParamTaxNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesPer() As String
            Get
                Return ResourceManager.GetString("SalesPer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TaxRate() As String
            Get
                Return ResourceManager.GetString("TaxRate", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
