Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Partial Friend Class TurkishResources

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("QuaneTec.TurkishResources", GetType(TurkishResources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property _100() As String
            Get
                Return ResourceManager.GetString("100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _15() As String
            Get
                Return ResourceManager.GetString("15", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _35() As String
            Get
                Return ResourceManager.GetString("35", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _350() As String
            Get
                Return ResourceManager.GetString("350", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _45() As String
            Get
                Return ResourceManager.GetString("45", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Date() As String
            Get
                Return ResourceManager.GetString("Date", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _exit() As String
            Get
                Return ResourceManager.GetString("exit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _New() As String
            Get
                Return ResourceManager.GetString("New", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Next() As String
            Get
                Return ResourceManager.GetString("Next", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Return() As String
            Get
                Return ResourceManager.GetString("Return", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Time() As String
            Get
                Return ResourceManager.GetString("_Time", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property a() As String
            Get
                Return ResourceManager.GetString("a", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property A10() As String
            Get
                Return ResourceManager.GetString("A10", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property A4() As String
            Get
                Return ResourceManager.GetString("A4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property A4Invoive() As String
            Get
                Return ResourceManager.GetString("A4Invoive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property A4Print() As String
            Get
                Return ResourceManager.GetString("A4Print", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property A4Printer() As String
            Get
                Return ResourceManager.GetString("A4Printer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AboutComp() As String
            Get
                Return ResourceManager.GetString("AboutComp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AboutComp1() As String
            Get
                Return ResourceManager.GetString("AboutComp1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AccDBName() As String
            Get
                Return ResourceManager.GetString("AccDBName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AccIntegration() As String
            Get
                Return ResourceManager.GetString("AccIntegration", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AccNo() As String
            Get
                Return ResourceManager.GetString("AccNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Account() As String
            Get
                Return ResourceManager.GetString("Account", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AccountID() As String
            Get
                Return ResourceManager.GetString("AccountID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Accounting() As String
            Get
                Return ResourceManager.GetString("Accounting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AccTrans() As String
            Get
                Return ResourceManager.GetString("AccTrans", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AciveBarcode() As String
            Get
                Return ResourceManager.GetString("AciveBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AcountNo() As String
            Get
                Return ResourceManager.GetString("AcountNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ActionTime() As String
            Get
                Return ResourceManager.GetString("ActionTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Activate() As String
            Get
                Return ResourceManager.GetString("Activate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ActivationCode() As String
            Get
                Return ResourceManager.GetString("ActivationCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Active() As String
            Get
                Return ResourceManager.GetString("Active", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ActiveEnter() As String
            Get
                Return ResourceManager.GetString("ActiveEnter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ActiveOfferPrice() As String
            Get
                Return ResourceManager.GetString("ActiveOfferPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ActivePrinters() As String
            Get
                Return ResourceManager.GetString("ActivePrinters", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ActivePrintersAndScreen() As String
            Get
                Return ResourceManager.GetString("ActivePrintersAndScreen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ActivePrintersAndScreens() As String
            Get
                Return ResourceManager.GetString("ActivePrintersAndScreens", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ActiveSalesPoints() As String
            Get
                Return ResourceManager.GetString("ActiveSalesPoints", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ActiveScreens() As String
            Get
                Return ResourceManager.GetString("ActiveScreens", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ActQtyTotal() As String
            Get
                Return ResourceManager.GetString("ActQtyTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ActualQuantity() As String
            Get
                Return ResourceManager.GetString("ActualQuantity", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Add() As String
            Get
                Return ResourceManager.GetString("Add", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property addAddBarcode() As String
            Get
                Return ResourceManager.GetString("addAddBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddAnotherProduct() As String
            Get
                Return ResourceManager.GetString("AddAnotherProduct", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property addBarcodeNum() As String
            Get
                Return ResourceManager.GetString("addBarcodeNum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddBilliardsTables() As String
            Get
                Return ResourceManager.GetString("AddBilliardsTables", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddD() As String
            Get
                Return ResourceManager.GetString("AddD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddGroup() As String
            Get
                Return ResourceManager.GetString("AddGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddIssues() As String
            Get
                Return ResourceManager.GetString("AddIssues", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddItemsII() As String
            Get
                Return ResourceManager.GetString("AddItemsII", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AdditionalBarcode() As String
            Get
                Return ResourceManager.GetString("AdditionalBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AdditionBarcode() As String
            Get
                Return ResourceManager.GetString("AdditionBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddNewItem() As String
            Get
                Return ResourceManager.GetString("AddNewItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddNewSuppliers() As String
            Get
                Return ResourceManager.GetString("AddNewSuppliers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddPoint() As String
            Get
                Return ResourceManager.GetString("AddPoint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddPurchases() As String
            Get
                Return ResourceManager.GetString("AddPurchases", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddQty() As String
            Get
                Return ResourceManager.GetString("AddQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddReceipts() As String
            Get
                Return ResourceManager.GetString("AddReceipts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Address() As String
            Get
                Return ResourceManager.GetString("Address", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddressOnly() As String
            Get
                Return ResourceManager.GetString("AddressOnly", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddReturnPurchases() As String
            Get
                Return ResourceManager.GetString("AddReturnPurchases", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddSup() As String
            Get
                Return ResourceManager.GetString("AddSup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddTogv() As String
            Get
                Return ResourceManager.GetString("AddTogv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddTransfer() As String
            Get
                Return ResourceManager.GetString("AddTransfer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddZip() As String
            Get
                Return ResourceManager.GetString("AddZip", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ADesc() As String
            Get
                Return ResourceManager.GetString("ADesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ADsec() As String
            Get
                Return ResourceManager.GetString("ADsec", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllBranches() As String
            Get
                Return ResourceManager.GetString("AllBranches", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllCount() As String
            Get
                Return ResourceManager.GetString("AllCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllCreditAmount() As String
            Get
                Return ResourceManager.GetString("AllCreditAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllDays() As String
            Get
                Return ResourceManager.GetString("AllDays", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllertEndDate() As String
            Get
                Return ResourceManager.GetString("AllertEndDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllertEndTime() As String
            Get
                Return ResourceManager.GetString("AllertEndTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllertID() As String
            Get
                Return ResourceManager.GetString("AllertID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllertStartDate() As String
            Get
                Return ResourceManager.GetString("AllertStartDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllertStartTime() As String
            Get
                Return ResourceManager.GetString("AllertStartTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllInvoice() As String
            Get
                Return ResourceManager.GetString("AllInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllInvoiceOfTheCurrentDay() As String
            Get
                Return ResourceManager.GetString("AllInvoiceOfTheCurrentDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllInvoiceOfTheSevenDays() As String
            Get
                Return ResourceManager.GetString("AllInvoiceOfTheSevenDays", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllItem() As String
            Get
                Return ResourceManager.GetString("AllItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ALLItems() As String
            Get
                Return ResourceManager.GetString("ALLItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllLevel() As String
            Get
                Return ResourceManager.GetString("AllLevel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowAddNewItem() As String
            Get
                Return ResourceManager.GetString("AllowAddNewItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowAddOperation() As String
            Get
                Return ResourceManager.GetString("AllowAddOperation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowChangeSalePrice() As String
            Get
                Return ResourceManager.GetString("AllowChangeSalePrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowChangPrice() As String
            Get
                Return ResourceManager.GetString("AllowChangPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowDeleteOperation() As String
            Get
                Return ResourceManager.GetString("AllowDeleteOperation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowEditOperation() As String
            Get
                Return ResourceManager.GetString("AllowEditOperation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowGift() As String
            Get
                Return ResourceManager.GetString("AllowGift", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowMaxDisCounPer() As String
            Get
                Return ResourceManager.GetString("AllowMaxDisCounPer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowOpenCash() As String
            Get
                Return ResourceManager.GetString("AllowOpenCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowPrintBarcode() As String
            Get
                Return ResourceManager.GetString("AllowPrintBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowPrintProforma() As String
            Get
                Return ResourceManager.GetString("AllowPrintProforma", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowReceiptVouchaers() As String
            Get
                Return ResourceManager.GetString("AllowReceiptVouchaers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowReturnOperation() As String
            Get
                Return ResourceManager.GetString("AllowReturnOperation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowSample() As String
            Get
                Return ResourceManager.GetString("AllowSample", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowShowAllProducts() As String
            Get
                Return ResourceManager.GetString("AllowShowAllProducts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowStaffMeal() As String
            Get
                Return ResourceManager.GetString("AllowStaffMeal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllowWasted() As String
            Get
                Return ResourceManager.GetString("AllowWasted", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllPurchasesOfTheCurrentDay() As String
            Get
                Return ResourceManager.GetString("AllPurchasesOfTheCurrentDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllStoresQty() As String
            Get
                Return ResourceManager.GetString("AllStoresQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllTotalCredit() As String
            Get
                Return ResourceManager.GetString("AllTotalCredit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AllTotalDeposite() As String
            Get
                Return ResourceManager.GetString("AllTotalDeposite", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Alternative() As String
            Get
                Return ResourceManager.GetString("Alternative", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AlternativeItemCode() As String
            Get
                Return ResourceManager.GetString("AlternativeItemCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AlternativeProducts() As String
            Get
                Return ResourceManager.GetString("AlternativeProducts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AmaarThmm() As String
            Get
                Return ResourceManager.GetString("AmaarThmm", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property American() As String
            Get
                Return ResourceManager.GetString("American", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Amount() As String
            Get
                Return ResourceManager.GetString("Amount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AmountOf() As String
            Get
                Return ResourceManager.GetString("AmountOf", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AnotherItem() As String
            Get
                Return ResourceManager.GetString("AnotherItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AnotherUserName() As String
            Get
                Return ResourceManager.GetString("AnotherUserName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AntiProdect() As String
            Get
                Return ResourceManager.GetString("AntiProdect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AntiProducts() As String
            Get
                Return ResourceManager.GetString("AntiProducts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AnyDesk() As String
            Get
                Return ResourceManager.GetString("AnyDesk", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property APIKey() As String
            Get
                Return ResourceManager.GetString("APIKey", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property APt() As String
            Get
                Return ResourceManager.GetString("APt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Arabic1199CurrencyName() As String
            Get
                Return ResourceManager.GetString("Arabic1199CurrencyName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Arabic1199CurrencyPartName() As String
            Get
                Return ResourceManager.GetString("Arabic1199CurrencyPartName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Arabic1CurrencyName() As String
            Get
                Return ResourceManager.GetString("Arabic1CurrencyName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Arabic1CurrencyPartName() As String
            Get
                Return ResourceManager.GetString("Arabic1CurrencyPartName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Arabic2CurrencyName() As String
            Get
                Return ResourceManager.GetString("Arabic2CurrencyName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Arabic2CurrencyPartName() As String
            Get
                Return ResourceManager.GetString("Arabic2CurrencyPartName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Arabic310CurrencyName() As String
            Get
                Return ResourceManager.GetString("Arabic310CurrencyName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Arabic310CurrencyPartName() As String
            Get
                Return ResourceManager.GetString("Arabic310CurrencyPartName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArBankName() As String
            Get
                Return ResourceManager.GetString("ArBankName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArBranchName() As String
            Get
                Return ResourceManager.GetString("ArBranchName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArCatName() As String
            Get
                Return ResourceManager.GetString("ArCatName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArCompanyName() As String
            Get
                Return ResourceManager.GetString("ArCompanyName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArDiscGroup() As String
            Get
                Return ResourceManager.GetString("ArDiscGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArItemDesc() As String
            Get
                Return ResourceManager.GetString("ArItemDesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArName() As String
            Get
                Return ResourceManager.GetString("ArName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArPassword() As String
            Get
                Return ResourceManager.GetString("ArPassword", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArrangeNumbers() As String
            Get
                Return ResourceManager.GetString("ArrangeNumbers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArriveDate() As String
            Get
                Return ResourceManager.GetString("ArriveDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArriveTime() As String
            Get
                Return ResourceManager.GetString("ArriveTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArSubName() As String
            Get
                Return ResourceManager.GetString("ArSubName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArUnitDesc() As String
            Get
                Return ResourceManager.GetString("ArUnitDesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArUserName() As String
            Get
                Return ResourceManager.GetString("ArUserName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ArUserNamedd() As String
            Get
                Return ResourceManager.GetString("ArUserNamedd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AskNoOfVistors() As String
            Get
                Return ResourceManager.GetString("AskNoOfVistors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AuntiAnnesReport() As String
            Get
                Return ResourceManager.GetString("AuntiAnnesReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AuthApiLoginID() As String
            Get
                Return ResourceManager.GetString("AuthApiLoginID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AuthApiTransactionKey() As String
            Get
                Return ResourceManager.GetString("AuthApiTransactionKey", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AuthDeducationCommission() As String
            Get
                Return ResourceManager.GetString("AuthDeducationCommission", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Authentication1() As String
            Get
                Return ResourceManager.GetString("Authentication1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Authentication2() As String
            Get
                Return ResourceManager.GetString("Authentication2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AuthenticationCode() As String
            Get
                Return ResourceManager.GetString("AuthenticationCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoBackup() As String
            Get
                Return ResourceManager.GetString("AutoBackup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoFill() As String
            Get
                Return ResourceManager.GetString("AutoFill", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoGenarateBarcode() As String
            Get
                Return ResourceManager.GetString("AutoGenarateBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Automatic() As String
            Get
                Return ResourceManager.GetString("Automatic", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoPending() As String
            Get
                Return ResourceManager.GetString("AutoPending", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoPointCust() As String
            Get
                Return ResourceManager.GetString("AutoPointCust", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Available() As String
            Get
                Return ResourceManager.GetString("Available", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AvgConPerson() As String
            Get
                Return ResourceManager.GetString("AvgConPerson", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AVSCVV() As String
            Get
                Return ResourceManager.GetString("AVSCVV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property b() As String
            Get
                Return ResourceManager.GetString("b", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Back() As String
            Get
                Return ResourceManager.GetString("Back", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Back2() As String
            Get
                Return ResourceManager.GetString("Back2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Back3() As String
            Get
                Return ResourceManager.GetString("Back3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Back5() As String
            Get
                Return ResourceManager.GetString("Back5", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Back6() As String
            Get
                Return ResourceManager.GetString("Back6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Back7() As String
            Get
                Return ResourceManager.GetString("Back7", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Back8() As String
            Get
                Return ResourceManager.GetString("Back8", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Back9() As String
            Get
                Return ResourceManager.GetString("Back9", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackAPI() As String
            Get
                Return ResourceManager.GetString("BackAPI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackBlack() As String
            Get
                Return ResourceManager.GetString("BackBlack", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackColor4() As String
            Get
                Return ResourceManager.GetString("BackColor4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackColor6() As String
            Get
                Return ResourceManager.GetString("BackColor6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackgrondHold() As String
            Get
                Return ResourceManager.GetString("BackgrondHold", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackgroundColor() As String
            Get
                Return ResourceManager.GetString("BackgroundColor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackGroundColor11() As String
            Get
                Return ResourceManager.GetString("BackGroundColor11", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property backGroundColor2() As String
            Get
                Return ResourceManager.GetString("backGroundColor2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackGroundColor3() As String
            Get
                Return ResourceManager.GetString("BackGroundColor3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property backgroundtext1() As String
            Get
                Return ResourceManager.GetString("backgroundtext1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property backgroundtext2() As String
            Get
                Return ResourceManager.GetString("backgroundtext2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackGruandColor1() As String
            Get
                Return ResourceManager.GetString("BackGruandColor1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackMulti() As String
            Get
                Return ResourceManager.GetString("BackMulti", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackSetUp() As String
            Get
                Return ResourceManager.GetString("BackSetUp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Backspace() As String
            Get
                Return ResourceManager.GetString("Backspace", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackSpace1() As String
            Get
                Return ResourceManager.GetString("BackSpace1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackTransTax() As String
            Get
                Return ResourceManager.GetString("BackTransTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property backup() As String
            Get
                Return ResourceManager.GetString("backup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackupData() As String
            Get
                Return ResourceManager.GetString("BackupData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackupPass() As String
            Get
                Return ResourceManager.GetString("BackupPass", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackupPath() As String
            Get
                Return ResourceManager.GetString("BackupPath", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackupPathAcc() As String
            Get
                Return ResourceManager.GetString("BackupPathAcc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackupPoint() As String
            Get
                Return ResourceManager.GetString("BackupPoint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property backupserver() As String
            Get
                Return ResourceManager.GetString("backupserver", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BackupSettingsSave() As String
            Get
                Return ResourceManager.GetString("BackupSettingsSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BalancCostTotal() As String
            Get
                Return ResourceManager.GetString("BalancCostTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Balance() As String
            Get
                Return ResourceManager.GetString("Balance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BalanceDecvice() As String
            Get
                Return ResourceManager.GetString("BalanceDecvice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BalanceStartQty() As String
            Get
                Return ResourceManager.GetString("BalanceStartQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Bank() As String
            Get
                Return ResourceManager.GetString("Bank", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BankBranch() As String
            Get
                Return ResourceManager.GetString("BankBranch", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BankName() As String
            Get
                Return ResourceManager.GetString("BankName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BankNo() As String
            Get
                Return ResourceManager.GetString("BankNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Barcod() As String
            Get
                Return ResourceManager.GetString("Barcod", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BarcodAlter() As String
            Get
                Return ResourceManager.GetString("BarcodAlter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BarcodAltrat() As String
            Get
                Return ResourceManager.GetString("BarcodAltrat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Barcode() As String
            Get
                Return ResourceManager.GetString("Barcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Barcode3() As String
            Get
                Return ResourceManager.GetString("Barcode3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BarcodeItem() As String
            Get
                Return ResourceManager.GetString("BarcodeItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BarcodeItemBalance() As String
            Get
                Return ResourceManager.GetString("BarcodeItemBalance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BarcodeNo() As String
            Get
                Return ResourceManager.GetString("BarcodeNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BarcodePrint() As String
            Get
                Return ResourceManager.GetString("BarcodePrint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property barcodePrintOption() As String
            Get
                Return ResourceManager.GetString("barcodePrintOption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BarcodeProduct() As String
            Get
                Return ResourceManager.GetString("BarcodeProduct", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BarcodeSetting() As String
            Get
                Return ResourceManager.GetString("BarcodeSetting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BarcodeSubCat() As String
            Get
                Return ResourceManager.GetString("BarcodeSubCat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BarcodItemM() As String
            Get
                Return ResourceManager.GetString("BarcodItemM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BarcodrMainCat() As String
            Get
                Return ResourceManager.GetString("BarcodrMainCat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BatchNo() As String
            Get
                Return ResourceManager.GetString("BatchNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BatchNoSearch() As String
            Get
                Return ResourceManager.GetString("BatchNoSearch", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BeginBarcode() As String
            Get
                Return ResourceManager.GetString("BeginBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BeginCash() As String
            Get
                Return ResourceManager.GetString("BeginCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property benefit() As String
            Get
                Return ResourceManager.GetString("benefit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BenPerc() As String
            Get
                Return ResourceManager.GetString("BenPerc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BetweenDate() As String
            Get
                Return ResourceManager.GetString("BetweenDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BGColor3() As String
            Get
                Return ResourceManager.GetString("BGColor3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BGCSelectedItems() As String
            Get
                Return ResourceManager.GetString("BGCSelectedItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BigItemCode() As String
            Get
                Return ResourceManager.GetString("BigItemCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BilliardsTable() As String
            Get
                Return ResourceManager.GetString("BilliardsTable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Bonus() As String
            Get
                Return ResourceManager.GetString("Bonus", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BookReciveDate() As String
            Get
                Return ResourceManager.GetString("BookReciveDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Booth() As String
            Get
                Return ResourceManager.GetString("Booth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BotomScreen() As String
            Get
                Return ResourceManager.GetString("BotomScreen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Bouns() As String
            Get
                Return ResourceManager.GetString("Bouns", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BoxAccount() As String
            Get
                Return ResourceManager.GetString("BoxAccount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Branch() As String
            Get
                Return ResourceManager.GetString("Branch", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BranchAddress() As String
            Get
                Return ResourceManager.GetString("BranchAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BranchCallCenter() As String
            Get
                Return ResourceManager.GetString("BranchCallCenter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BranchD() As String
            Get
                Return ResourceManager.GetString("BranchD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BranchesInvoice() As String
            Get
                Return ResourceManager.GetString("BranchesInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BranchesUpdate() As String
            Get
                Return ResourceManager.GetString("BranchesUpdate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BranchFax() As String
            Get
                Return ResourceManager.GetString("BranchFax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BranchInfo() As String
            Get
                Return ResourceManager.GetString("BranchInfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BranchName() As String
            Get
                Return ResourceManager.GetString("BranchName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BranchNo() As String
            Get
                Return ResourceManager.GetString("BranchNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BranchNote() As String
            Get
                Return ResourceManager.GetString("BranchNote", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BranchTel() As String
            Get
                Return ResourceManager.GetString("BranchTel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BranchType() As String
            Get
                Return ResourceManager.GetString("BranchType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property btn_NoRenew() As String
            Get
                Return ResourceManager.GetString("btn_NoRenew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ButtomLabel() As String
            Get
                Return ResourceManager.GetString("ButtomLabel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ButtonImage() As String
            Get
                Return ResourceManager.GetString("ButtonImage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ByDateReturn() As String
            Get
                Return ResourceManager.GetString("ByDateReturn", resourceCulture)
            End Get
        End Property

    End Class

End Namespace
