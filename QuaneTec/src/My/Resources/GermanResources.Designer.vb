Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Partial Friend Module GermanResources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("QuaneTec.GermanResources", GetType(GermanResources).Assembly)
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
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _100() As String
            Get
                Return ResourceManager.GetString("100", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _15() As String
            Get
                Return ResourceManager.GetString("15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _350() As String
            Get
                Return ResourceManager.GetString("350", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _45() As String
            Get
                Return ResourceManager.GetString("45", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _Date() As String
            Get
                Return ResourceManager.GetString("Date", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _New() As String
            Get
                Return ResourceManager.GetString("New", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _Next() As String
            Get
                Return ResourceManager.GetString("Next", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _Return() As String
            Get
                Return ResourceManager.GetString("Return", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property _Time() As String
            Get
                Return ResourceManager.GetString("_Time", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property A10() As String
            Get
                Return ResourceManager.GetString("A10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property A4() As String
            Get
                Return ResourceManager.GetString("A4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property A4Invoive() As String
            Get
                Return ResourceManager.GetString("A4Invoive", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property A4Print() As String
            Get
                Return ResourceManager.GetString("A4Print", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property A4Printer() As String
            Get
                Return ResourceManager.GetString("A4Printer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AboutComp() As String
            Get
                Return ResourceManager.GetString("AboutComp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AboutComp1() As String
            Get
                Return ResourceManager.GetString("AboutComp1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AccDBName() As String
            Get
                Return ResourceManager.GetString("AccDBName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AccIntegration() As String
            Get
                Return ResourceManager.GetString("AccIntegration", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AccNo() As String
            Get
                Return ResourceManager.GetString("AccNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Account() As String
            Get
                Return ResourceManager.GetString("Account", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Accounting() As String
            Get
                Return ResourceManager.GetString("Accounting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AccTrans() As String
            Get
                Return ResourceManager.GetString("AccTrans", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AciveBarcode() As String
            Get
                Return ResourceManager.GetString("AciveBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AcountNo() As String
            Get
                Return ResourceManager.GetString("AcountNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ActionTime() As String
            Get
                Return ResourceManager.GetString("ActionTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Activate() As String
            Get
                Return ResourceManager.GetString("Activate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ActivationCode() As String
            Get
                Return ResourceManager.GetString("ActivationCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Active() As String
            Get
                Return ResourceManager.GetString("Active", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ActiveEnter() As String
            Get
                Return ResourceManager.GetString("ActiveEnter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ActiveOfferPrice() As String
            Get
                Return ResourceManager.GetString("ActiveOfferPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ActivePrinters() As String
            Get
                Return ResourceManager.GetString("ActivePrinters", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ActivePrintersAndScreen() As String
            Get
                Return ResourceManager.GetString("ActivePrintersAndScreen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ActivePrintersAndScreens() As String
            Get
                Return ResourceManager.GetString("ActivePrintersAndScreens", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ActiveSalesPoints() As String
            Get
                Return ResourceManager.GetString("ActiveSalesPoints", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ActiveScreens() As String
            Get
                Return ResourceManager.GetString("ActiveScreens", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ActQtyTotal() As String
            Get
                Return ResourceManager.GetString("ActQtyTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ActualQuantity() As String
            Get
                Return ResourceManager.GetString("ActualQuantity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Add() As String
            Get
                Return ResourceManager.GetString("Add", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property addAddBarcode() As String
            Get
                Return ResourceManager.GetString("addAddBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddAnotherProduct() As String
            Get
                Return ResourceManager.GetString("AddAnotherProduct", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property addBarcodeNum() As String
            Get
                Return ResourceManager.GetString("addBarcodeNum", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddBilliardsTables() As String
            Get
                Return ResourceManager.GetString("AddBilliardsTables", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddD() As String
            Get
                Return ResourceManager.GetString("AddD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddGroup() As String
            Get
                Return ResourceManager.GetString("AddGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddIssues() As String
            Get
                Return ResourceManager.GetString("AddIssues", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddItemsII() As String
            Get
                Return ResourceManager.GetString("AddItemsII", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AdditionalBarcode() As String
            Get
                Return ResourceManager.GetString("AdditionalBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AdditionBarcode() As String
            Get
                Return ResourceManager.GetString("AdditionBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddNewItem() As String
            Get
                Return ResourceManager.GetString("AddNewItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddNewSuppliers() As String
            Get
                Return ResourceManager.GetString("AddNewSuppliers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddPoint() As String
            Get
                Return ResourceManager.GetString("AddPoint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddPurchases() As String
            Get
                Return ResourceManager.GetString("AddPurchases", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddQty() As String
            Get
                Return ResourceManager.GetString("AddQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddReceipts() As String
            Get
                Return ResourceManager.GetString("AddReceipts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Address() As String
            Get
                Return ResourceManager.GetString("Address", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddReturnPurchases() As String
            Get
                Return ResourceManager.GetString("AddReturnPurchases", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddSup() As String
            Get
                Return ResourceManager.GetString("AddSup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddTogv() As String
            Get
                Return ResourceManager.GetString("AddTogv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddTransfer() As String
            Get
                Return ResourceManager.GetString("AddTransfer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AddZip() As String
            Get
                Return ResourceManager.GetString("AddZip", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ADesc() As String
            Get
                Return ResourceManager.GetString("ADesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ADsec() As String
            Get
                Return ResourceManager.GetString("ADsec", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllBranches() As String
            Get
                Return ResourceManager.GetString("AllBranches", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllCount() As String
            Get
                Return ResourceManager.GetString("AllCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllCreditAmount() As String
            Get
                Return ResourceManager.GetString("AllCreditAmount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllDays() As String
            Get
                Return ResourceManager.GetString("AllDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllertEndDate() As String
            Get
                Return ResourceManager.GetString("AllertEndDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllertEndTime() As String
            Get
                Return ResourceManager.GetString("AllertEndTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllertID() As String
            Get
                Return ResourceManager.GetString("AllertID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllertStartDate() As String
            Get
                Return ResourceManager.GetString("AllertStartDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllertStartTime() As String
            Get
                Return ResourceManager.GetString("AllertStartTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllInvoice() As String
            Get
                Return ResourceManager.GetString("AllInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllInvoiceOfTheCurrentDay() As String
            Get
                Return ResourceManager.GetString("AllInvoiceOfTheCurrentDay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllInvoiceOfTheSevenDays() As String
            Get
                Return ResourceManager.GetString("AllInvoiceOfTheSevenDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllItem() As String
            Get
                Return ResourceManager.GetString("AllItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ALLItems() As String
            Get
                Return ResourceManager.GetString("ALLItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllLevel() As String
            Get
                Return ResourceManager.GetString("AllLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowAddNewItem() As String
            Get
                Return ResourceManager.GetString("AllowAddNewItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowAddOperation() As String
            Get
                Return ResourceManager.GetString("AllowAddOperation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowChangeSalePrice() As String
            Get
                Return ResourceManager.GetString("AllowChangeSalePrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowChangPrice() As String
            Get
                Return ResourceManager.GetString("AllowChangPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowDeleteOperation() As String
            Get
                Return ResourceManager.GetString("AllowDeleteOperation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowEditOperation() As String
            Get
                Return ResourceManager.GetString("AllowEditOperation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowGift() As String
            Get
                Return ResourceManager.GetString("AllowGift", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowMaxDisCounPer() As String
            Get
                Return ResourceManager.GetString("AllowMaxDisCounPer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowOpenCash() As String
            Get
                Return ResourceManager.GetString("AllowOpenCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowPrintBarcode() As String
            Get
                Return ResourceManager.GetString("AllowPrintBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowPrintProforma() As String
            Get
                Return ResourceManager.GetString("AllowPrintProforma", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowReceiptVouchaers() As String
            Get
                Return ResourceManager.GetString("AllowReceiptVouchaers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowReturnOperation() As String
            Get
                Return ResourceManager.GetString("AllowReturnOperation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowSample() As String
            Get
                Return ResourceManager.GetString("AllowSample", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowShowAllProducts() As String
            Get
                Return ResourceManager.GetString("AllowShowAllProducts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowStaffMeal() As String
            Get
                Return ResourceManager.GetString("AllowStaffMeal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllowWasted() As String
            Get
                Return ResourceManager.GetString("AllowWasted", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllPurchasesOfTheCurrentDay() As String
            Get
                Return ResourceManager.GetString("AllPurchasesOfTheCurrentDay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllStoresQty() As String
            Get
                Return ResourceManager.GetString("AllStoresQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllTotalCredit() As String
            Get
                Return ResourceManager.GetString("AllTotalCredit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AllTotalDeposite() As String
            Get
                Return ResourceManager.GetString("AllTotalDeposite", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Alternative() As String
            Get
                Return ResourceManager.GetString("Alternative", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AlternativeItemCode() As String
            Get
                Return ResourceManager.GetString("AlternativeItemCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AlternativeProducts() As String
            Get
                Return ResourceManager.GetString("AlternativeProducts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AltirnativBarcode() As String
            Get
                Return ResourceManager.GetString("AltirnativBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AmountOf() As String
            Get
                Return ResourceManager.GetString("AmountOf", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AnotherItem() As String
            Get
                Return ResourceManager.GetString("AnotherItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AnotherUserName() As String
            Get
                Return ResourceManager.GetString("AnotherUserName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AntiProdect() As String
            Get
                Return ResourceManager.GetString("AntiProdect", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AntiProducts() As String
            Get
                Return ResourceManager.GetString("AntiProducts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AnyDesk() As String
            Get
                Return ResourceManager.GetString("AnyDesk", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property APIKey() As String
            Get
                Return ResourceManager.GetString("APIKey", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Arabic1199CurrencyName() As String
            Get
                Return ResourceManager.GetString("Arabic1199CurrencyName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Arabic1199CurrencyPartName() As String
            Get
                Return ResourceManager.GetString("Arabic1199CurrencyPartName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Arabic1CurrencyName() As String
            Get
                Return ResourceManager.GetString("Arabic1CurrencyName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Arabic1CurrencyPartName() As String
            Get
                Return ResourceManager.GetString("Arabic1CurrencyPartName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Arabic2CurrencyName() As String
            Get
                Return ResourceManager.GetString("Arabic2CurrencyName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Arabic2CurrencyPartName() As String
            Get
                Return ResourceManager.GetString("Arabic2CurrencyPartName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Arabic310CurrencyName() As String
            Get
                Return ResourceManager.GetString("Arabic310CurrencyName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Arabic310CurrencyPartName() As String
            Get
                Return ResourceManager.GetString("Arabic310CurrencyPartName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArBankName() As String
            Get
                Return ResourceManager.GetString("ArBankName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArBranchName() As String
            Get
                Return ResourceManager.GetString("ArBranchName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArCatName() As String
            Get
                Return ResourceManager.GetString("ArCatName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArCompanyName() As String
            Get
                Return ResourceManager.GetString("ArCompanyName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArDiscGroup() As String
            Get
                Return ResourceManager.GetString("ArDiscGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArItemDesc() As String
            Get
                Return ResourceManager.GetString("ArItemDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArName() As String
            Get
                Return ResourceManager.GetString("ArName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArPassword() As String
            Get
                Return ResourceManager.GetString("ArPassword", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArrangeNumbers() As String
            Get
                Return ResourceManager.GetString("ArrangeNumbers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArriveDate() As String
            Get
                Return ResourceManager.GetString("ArriveDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArriveTime() As String
            Get
                Return ResourceManager.GetString("ArriveTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArSubName() As String
            Get
                Return ResourceManager.GetString("ArSubName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArUnitDesc() As String
            Get
                Return ResourceManager.GetString("ArUnitDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ArUserName() As String
            Get
                Return ResourceManager.GetString("ArUserName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AskNoOfVistors() As String
            Get
                Return ResourceManager.GetString("AskNoOfVistors", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AuntiAnnesReport() As String
            Get
                Return ResourceManager.GetString("AuntiAnnesReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AuthApiLoginID() As String
            Get
                Return ResourceManager.GetString("AuthApiLoginID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AuthApiTransactionKey() As String
            Get
                Return ResourceManager.GetString("AuthApiTransactionKey", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AuthDeducationCommission() As String
            Get
                Return ResourceManager.GetString("AuthDeducationCommission", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutoBackup() As String
            Get
                Return ResourceManager.GetString("AutoBackup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutoFill() As String
            Get
                Return ResourceManager.GetString("AutoFill", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutoGenarateBarcode() As String
            Get
                Return ResourceManager.GetString("AutoGenarateBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Automatic() As String
            Get
                Return ResourceManager.GetString("Automatic", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutoPending() As String
            Get
                Return ResourceManager.GetString("AutoPending", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutoPointCust() As String
            Get
                Return ResourceManager.GetString("AutoPointCust", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Available() As String
            Get
                Return ResourceManager.GetString("Available", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AvgConPerson() As String
            Get
                Return ResourceManager.GetString("AvgConPerson", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Back() As String
            Get
                Return ResourceManager.GetString("Back", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Back2() As String
            Get
                Return ResourceManager.GetString("Back2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Back3() As String
            Get
                Return ResourceManager.GetString("Back3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Back5() As String
            Get
                Return ResourceManager.GetString("Back5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Back6() As String
            Get
                Return ResourceManager.GetString("Back6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Back7() As String
            Get
                Return ResourceManager.GetString("Back7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Back8() As String
            Get
                Return ResourceManager.GetString("Back8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Back9() As String
            Get
                Return ResourceManager.GetString("Back9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackAPI() As String
            Get
                Return ResourceManager.GetString("BackAPI", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackBlack() As String
            Get
                Return ResourceManager.GetString("BackBlack", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackColor4() As String
            Get
                Return ResourceManager.GetString("BackColor4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackColor6() As String
            Get
                Return ResourceManager.GetString("BackColor6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackgroundColor() As String
            Get
                Return ResourceManager.GetString("BackgroundColor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackGroundColor11() As String
            Get
                Return ResourceManager.GetString("BackGroundColor11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property backGroundColor2() As String
            Get
                Return ResourceManager.GetString("backGroundColor2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackGroundColor3() As String
            Get
                Return ResourceManager.GetString("BackGroundColor3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property backgroundtext1() As String
            Get
                Return ResourceManager.GetString("backgroundtext1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property backgroundtext2() As String
            Get
                Return ResourceManager.GetString("backgroundtext2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackGruandColor1() As String
            Get
                Return ResourceManager.GetString("BackGruandColor1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Backspace() As String
            Get
                Return ResourceManager.GetString("Backspace", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackTransTax() As String
            Get
                Return ResourceManager.GetString("BackTransTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property backup() As String
            Get
                Return ResourceManager.GetString("backup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackupPass() As String
            Get
                Return ResourceManager.GetString("BackupPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackupPath() As String
            Get
                Return ResourceManager.GetString("BackupPath", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackupPathAcc() As String
            Get
                Return ResourceManager.GetString("BackupPathAcc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackupPoint() As String
            Get
                Return ResourceManager.GetString("BackupPoint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BackupSettingsSave() As String
            Get
                Return ResourceManager.GetString("BackupSettingsSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BalancCostTotal() As String
            Get
                Return ResourceManager.GetString("BalancCostTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Balance() As String
            Get
                Return ResourceManager.GetString("Balance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BalanceDecvice() As String
            Get
                Return ResourceManager.GetString("BalanceDecvice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BalanceStartQty() As String
            Get
                Return ResourceManager.GetString("BalanceStartQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Bank() As String
            Get
                Return ResourceManager.GetString("Bank", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BankBranch() As String
            Get
                Return ResourceManager.GetString("BankBranch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BankNo() As String
            Get
                Return ResourceManager.GetString("BankNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Barcod() As String
            Get
                Return ResourceManager.GetString("Barcod", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BarcodAlter() As String
            Get
                Return ResourceManager.GetString("BarcodAlter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BarcodAltrat() As String
            Get
                Return ResourceManager.GetString("BarcodAltrat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Barcode() As String
            Get
                Return ResourceManager.GetString("Barcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Barcode3() As String
            Get
                Return ResourceManager.GetString("Barcode3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BarcodeItem() As String
            Get
                Return ResourceManager.GetString("BarcodeItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BarcodeItemBalance() As String
            Get
                Return ResourceManager.GetString("BarcodeItemBalance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BarcodeNo() As String
            Get
                Return ResourceManager.GetString("BarcodeNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BarcodePrint() As String
            Get
                Return ResourceManager.GetString("BarcodePrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property barcodePrintOption() As String
            Get
                Return ResourceManager.GetString("barcodePrintOption", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BarcodeProduct() As String
            Get
                Return ResourceManager.GetString("BarcodeProduct", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BarcodeSetting() As String
            Get
                Return ResourceManager.GetString("BarcodeSetting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BarcodeSubCat() As String
            Get
                Return ResourceManager.GetString("BarcodeSubCat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BarcodItemM() As String
            Get
                Return ResourceManager.GetString("BarcodItemM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BarcodrMainCat() As String
            Get
                Return ResourceManager.GetString("BarcodrMainCat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BatchNo() As String
            Get
                Return ResourceManager.GetString("BatchNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BatchNoSearch() As String
            Get
                Return ResourceManager.GetString("BatchNoSearch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BeginBarcode() As String
            Get
                Return ResourceManager.GetString("BeginBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BeginCash() As String
            Get
                Return ResourceManager.GetString("BeginCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property benefit() As String
            Get
                Return ResourceManager.GetString("benefit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BenPerc() As String
            Get
                Return ResourceManager.GetString("BenPerc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BGColor3() As String
            Get
                Return ResourceManager.GetString("BGColor3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BGCSelectedItems() As String
            Get
                Return ResourceManager.GetString("BGCSelectedItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BigItemCode() As String
            Get
                Return ResourceManager.GetString("BigItemCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BilliardsTable() As String
            Get
                Return ResourceManager.GetString("BilliardsTable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Bonus() As String
            Get
                Return ResourceManager.GetString("Bonus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BookReciveDate() As String
            Get
                Return ResourceManager.GetString("BookReciveDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BotomScreen() As String
            Get
                Return ResourceManager.GetString("BotomScreen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Bouns() As String
            Get
                Return ResourceManager.GetString("Bouns", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BoxAccount() As String
            Get
                Return ResourceManager.GetString("BoxAccount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Branch() As String
            Get
                Return ResourceManager.GetString("Branch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BranchAddress() As String
            Get
                Return ResourceManager.GetString("BranchAddress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BranchCallCenter() As String
            Get
                Return ResourceManager.GetString("BranchCallCenter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BranchD() As String
            Get
                Return ResourceManager.GetString("BranchD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BranchesInvoice() As String
            Get
                Return ResourceManager.GetString("BranchesInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BranchesUpdate() As String
            Get
                Return ResourceManager.GetString("BranchesUpdate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BranchFax() As String
            Get
                Return ResourceManager.GetString("BranchFax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BranchInfo() As String
            Get
                Return ResourceManager.GetString("BranchInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BranchName() As String
            Get
                Return ResourceManager.GetString("BranchName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BranchNo() As String
            Get
                Return ResourceManager.GetString("BranchNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BranchNote() As String
            Get
                Return ResourceManager.GetString("BranchNote", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BranchTel() As String
            Get
                Return ResourceManager.GetString("BranchTel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property BranchType() As String
            Get
                Return ResourceManager.GetString("BranchType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property btn_NoRenew() As String
            Get
                Return ResourceManager.GetString("btn_NoRenew", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ButtomLabel() As String
            Get
                Return ResourceManager.GetString("ButtomLabel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ButtonImage() As String
            Get
                Return ResourceManager.GetString("ButtonImage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ByDateReturn() As String
            Get
                Return ResourceManager.GetString("ByDateReturn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ByMaxTableGroup() As String
            Get
                Return ResourceManager.GetString("ByMaxTableGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Bypass() As String
            Get
                Return ResourceManager.GetString("Bypass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ByQty() As String
            Get
                Return ResourceManager.GetString("ByQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ByShift() As String
            Get
                Return ResourceManager.GetString("ByShift", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CachPic() As String
            Get
                Return ResourceManager.GetString("CachPic", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Calc() As String
            Get
                Return ResourceManager.GetString("Calc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CalcPriceProductOffer() As String
            Get
                Return ResourceManager.GetString("CalcPriceProductOffer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CalcQty() As String
            Get
                Return ResourceManager.GetString("CalcQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Calculate() As String
            Get
                Return ResourceManager.GetString("Calculate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CalculateDeliveryCostInSalesReport() As String
            Get
                Return ResourceManager.GetString("CalculateDeliveryCostInSalesReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CalculateDeliveryValueinSalesReport() As String
            Get
                Return ResourceManager.GetString("CalculateDeliveryValueinSalesReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CalculatePartOfAllItems() As String
            Get
                Return ResourceManager.GetString("CalculatePartOfAllItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CalFLevel() As String
            Get
                Return ResourceManager.GetString("CalFLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CalForLevel() As String
            Get
                Return ResourceManager.GetString("CalForLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CallCenter() As String
            Get
                Return ResourceManager.GetString("CallCenter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CallculateDeliveryValueinSalesReport() As String
            Get
                Return ResourceManager.GetString("CallculateDeliveryValueinSalesReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Camera() As String
            Get
                Return ResourceManager.GetString("Camera", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cancel() As String
            Get
                Return ResourceManager.GetString("Cancel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Canceled() As String
            Get
                Return ResourceManager.GetString("Canceled", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
