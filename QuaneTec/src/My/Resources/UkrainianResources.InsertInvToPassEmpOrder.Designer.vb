Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Friend Partial Module UkrainianResources

        Friend ReadOnly Property InsertInv() As String
            Get
                Return ResourceManager.GetString("InsertInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InsertInvoiceOrder() As String
            Get
                Return ResourceManager.GetString("InsertInvoiceOrder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InsertItem() As String
            Get
                Return ResourceManager.GetString("InsertItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InsertProduct() As String
            Get
                Return ResourceManager.GetString("InsertProduct", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InsertProductGift() As String
            Get
                Return ResourceManager.GetString("InsertProductGift", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InstanceName() As String
            Get
                Return ResourceManager.GetString("InstanceName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Insurance() As String
            Get
                Return ResourceManager.GetString("Insurance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InsuranceExp() As String
            Get
                Return ResourceManager.GetString("InsuranceExp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvDate() As String
            Get
                Return ResourceManager.GetString("InvDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Inventoryofallmaterials() As String
            Get
                Return ResourceManager.GetString("Inventoryofallmaterials", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventorySave() As String
            Get
                Return ResourceManager.GetString("InventorySave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryUndo() As String
            Get
                Return ResourceManager.GetString("InventoryUndo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvNo() As String
            Get
                Return ResourceManager.GetString("InvNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvNumber() As String
            Get
                Return ResourceManager.GetString("InvNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceBack() As String
            Get
                Return ResourceManager.GetString("InvoiceBack", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceLanguage() As String
            Get
                Return ResourceManager.GetString("InvoiceLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceNo() As String
            Get
                Return ResourceManager.GetString("InvoiceNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceNo11() As String
            Get
                Return ResourceManager.GetString("InvoiceNo11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoicePrinter() As String
            Get
                Return ResourceManager.GetString("InvoicePrinter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoicePrintorder() As String
            Get
                Return ResourceManager.GetString("InvoicePrintorder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Invoices() As String
            Get
                Return ResourceManager.GetString("Invoices", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceStatus() As String
            Get
                Return ResourceManager.GetString("InvoiceStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceType() As String
            Get
                Return ResourceManager.GetString("InvoiceType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceValue() As String
            Get
                Return ResourceManager.GetString("InvoiceValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvPrintA4() As String
            Get
                Return ResourceManager.GetString("InvPrintA4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvPurchNo() As String
            Get
                Return ResourceManager.GetString("InvPurchNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvSupNo() As String
            Get
                Return ResourceManager.GetString("InvSupNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvTime() As String
            Get
                Return ResourceManager.GetString("InvTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvTransType() As String
            Get
                Return ResourceManager.GetString("InvTransType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvValue() As String
            Get
                Return ResourceManager.GetString("InvValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IpAddress() As String
            Get
                Return ResourceManager.GetString("IpAddress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IsActive() As String
            Get
                Return ResourceManager.GetString("IsActive", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IsBase() As String
            Get
                Return ResourceManager.GetString("IsBase", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IsCombo() As String
            Get
                Return ResourceManager.GetString("IsCombo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IsConnectedToPort() As String
            Get
                Return ResourceManager.GetString("IsConnectedToPort", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IsConnectLight() As String
            Get
                Return ResourceManager.GetString("IsConnectLight", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IsFamilyCombo() As String
            Get
                Return ResourceManager.GetString("IsFamilyCombo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IsPerHour() As String
            Get
                Return ResourceManager.GetString("IsPerHour", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IsPreHour() As String
            Get
                Return ResourceManager.GetString("IsPreHour", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IsReplace() As String
            Get
                Return ResourceManager.GetString("IsReplace", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Isvisible() As String
            Get
                Return ResourceManager.GetString("Isvisible", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemBalance() As String
            Get
                Return ResourceManager.GetString("ItemBalance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemBarcode() As String
            Get
                Return ResourceManager.GetString("ItemBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemCode() As String
            Get
                Return ResourceManager.GetString("ItemCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemCode1() As String
            Get
                Return ResourceManager.GetString("ItemCode1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemColor1() As String
            Get
                Return ResourceManager.GetString("ItemColor1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemCost() As String
            Get
                Return ResourceManager.GetString("ItemCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemCost1() As String
            Get
                Return ResourceManager.GetString("ItemCost1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemCount() As String
            Get
                Return ResourceManager.GetString("ItemCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemDesc() As String
            Get
                Return ResourceManager.GetString("ItemDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemDescAr() As String
            Get
                Return ResourceManager.GetString("ItemDescAr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemDescColor2() As String
            Get
                Return ResourceManager.GetString("ItemDescColor2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemDescEn() As String
            Get
                Return ResourceManager.GetString("ItemDescEn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemName() As String
            Get
                Return ResourceManager.GetString("ItemName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemName1() As String
            Get
                Return ResourceManager.GetString("ItemName1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemName2() As String
            Get
                Return ResourceManager.GetString("ItemName2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemNameGV() As String
            Get
                Return ResourceManager.GetString("ItemNameGV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemNo() As String
            Get
                Return ResourceManager.GetString("ItemNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemPrice() As String
            Get
                Return ResourceManager.GetString("ItemPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemPriceColor2() As String
            Get
                Return ResourceManager.GetString("ItemPriceColor2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemPriceOffer() As String
            Get
                Return ResourceManager.GetString("ItemPriceOffer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemSalePrice() As String
            Get
                Return ResourceManager.GetString("ItemSalePrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemsCount() As String
            Get
                Return ResourceManager.GetString("ItemsCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemSelectionTextColor2() As String
            Get
                Return ResourceManager.GetString("ItemSelectionTextColor2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemsFollow() As String
            Get
                Return ResourceManager.GetString("ItemsFollow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemsNumber() As String
            Get
                Return ResourceManager.GetString("ItemsNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemsTrans() As String
            Get
                Return ResourceManager.GetString("ItemsTrans", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemTaxPer() As String
            Get
                Return ResourceManager.GetString("ItemTaxPer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItemTransactions() As String
            Get
                Return ResourceManager.GetString("ItemTransactions", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ItmBarcode() As String
            Get
                Return ResourceManager.GetString("ItmBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Jard() As String
            Get
                Return ResourceManager.GetString("Jard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardAllStore() As String
            Get
                Return ResourceManager.GetString("JardAllStore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardBranch1() As String
            Get
                Return ResourceManager.GetString("JardBranch1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardBranch2() As String
            Get
                Return ResourceManager.GetString("JardBranch2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardCat() As String
            Get
                Return ResourceManager.GetString("JardCat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardCurrentQnty() As String
            Get
                Return ResourceManager.GetString("JardCurrentQnty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardFromDate() As String
            Get
                Return ResourceManager.GetString("JardFromDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardJardBranch() As String
            Get
                Return ResourceManager.GetString("JardJardBranch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardPrint1() As String
            Get
                Return ResourceManager.GetString("JardPrint1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardPrint2() As String
            Get
                Return ResourceManager.GetString("JardPrint2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardPrint3() As String
            Get
                Return ResourceManager.GetString("JardPrint3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardStoreBetweenDate() As String
            Get
                Return ResourceManager.GetString("JardStoreBetweenDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardSubCat() As String
            Get
                Return ResourceManager.GetString("JardSubCat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JardToDate() As String
            Get
                Return ResourceManager.GetString("JardToDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property JD() As String
            Get
                Return ResourceManager.GetString("JD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KeyBoard() As String
            Get
                Return ResourceManager.GetString("KeyBoard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Keyboard1() As String
            Get
                Return ResourceManager.GetString("Keyboard1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KitchenLanguage() As String
            Get
                Return ResourceManager.GetString("KitchenLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KitchenPrinter() As String
            Get
                Return ResourceManager.GetString("KitchenPrinter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KitchenPrinterway() As String
            Get
                Return ResourceManager.GetString("KitchenPrinterway", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LabelMantinance() As String
            Get
                Return ResourceManager.GetString("LabelMantinance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Language() As String
            Get
                Return ResourceManager.GetString("Language", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Last3digit() As String
            Get
                Return ResourceManager.GetString("Last3digit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LastCost() As String
            Get
                Return ResourceManager.GetString("LastCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LastOdometer() As String
            Get
                Return ResourceManager.GetString("LastOdometer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LastVaoucherPrint() As String
            Get
                Return ResourceManager.GetString("LastVaoucherPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property lengthLabel() As String
            Get
                Return ResourceManager.GetString("lengthLabel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LessLimitOfRequest() As String
            Get
                Return ResourceManager.GetString("LessLimitOfRequest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Level() As String
            Get
                Return ResourceManager.GetString("Level", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Linces() As String
            Get
                Return ResourceManager.GetString("Linces", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LineSize() As String
            Get
                Return ResourceManager.GetString("LineSize", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Link() As String
            Get
                Return ResourceManager.GetString("Link", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LinkedForAll() As String
            Get
                Return ResourceManager.GetString("LinkedForAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LinkedServer() As String
            Get
                Return ResourceManager.GetString("LinkedServer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LinkTrans() As String
            Get
                Return ResourceManager.GetString("LinkTrans", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LocalName() As String
            Get
                Return ResourceManager.GetString("LocalName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Login() As String
            Get
                Return ResourceManager.GetString("Login", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LoginLogo() As String
            Get
                Return ResourceManager.GetString("LoginLogo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LoginPassword() As String
            Get
                Return ResourceManager.GetString("LoginPassword", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Logo() As String
            Get
                Return ResourceManager.GetString("Logo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LogoPic() As String
            Get
                Return ResourceManager.GetString("LogoPic", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LowestCost() As String
            Get
                Return ResourceManager.GetString("LowestCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Main() As String
            Get
                Return ResourceManager.GetString("Main", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainCat() As String
            Get
                Return ResourceManager.GetString("MainCat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainCatArName() As String
            Get
                Return ResourceManager.GetString("MainCatArName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainCatCatNo() As String
            Get
                Return ResourceManager.GetString("MainCatCatNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainCategories() As String
            Get
            Return ResourceManager.GetString("MainCategories", resourceCulture)
        End Get
        End Property

        Friend ReadOnly Property MainCategories2() As String
            Get
                Return ResourceManager.GetString("MainCategories2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainCategory() As String
            Get
                Return ResourceManager.GetString("MainCategory", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainCatEnName() As String
            Get
                Return ResourceManager.GetString("MainCatEnName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainCatogries() As String
            Get
                Return ResourceManager.GetString("MainCatogries", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainGroup() As String
            Get
                Return ResourceManager.GetString("MainGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainInfo() As String
            Get
                Return ResourceManager.GetString("MainInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainNo() As String
            Get
                Return ResourceManager.GetString("MainNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Maintenance() As String
            Get
                Return ResourceManager.GetString("Maintenance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MantinanceDate() As String
            Get
                Return ResourceManager.GetString("MantinanceDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Manual() As String
            Get
                Return ResourceManager.GetString("Manual", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Manufacturing() As String
            Get
                Return ResourceManager.GetString("Manufacturing", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ManufacturingQty() As String
            Get
                Return ResourceManager.GetString("ManufacturingQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ManuFacturingYear() As String
            Get
                Return ResourceManager.GetString("ManuFacturingYear", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Master() As String
            Get
                Return ResourceManager.GetString("Master", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MasterBank() As String
            Get
                Return ResourceManager.GetString("MasterBank", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MasterNo() As String
            Get
                Return ResourceManager.GetString("MasterNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MasterWSType() As String
            Get
                Return ResourceManager.GetString("MasterWSType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MaxDiscountPer() As String
            Get
                Return ResourceManager.GetString("MaxDiscountPer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MaxExpValue() As String
            Get
                Return ResourceManager.GetString("MaxExpValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MaxQty() As String
            Get
                Return ResourceManager.GetString("MaxQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MBack() As String
            Get
                Return ResourceManager.GetString("MBack", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MealsCashier() As String
            Get
                Return ResourceManager.GetString("MealsCashier", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MealsDesc() As String
            Get
                Return ResourceManager.GetString("MealsDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MealsEmp() As String
            Get
                Return ResourceManager.GetString("MealsEmp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MealsMasterNo() As String
            Get
                Return ResourceManager.GetString("MealsMasterNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MealsQty() As String
            Get
                Return ResourceManager.GetString("MealsQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MealsRegDate() As String
            Get
                Return ResourceManager.GetString("MealsRegDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MealsTime() As String
            Get
                Return ResourceManager.GetString("MealsTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Message() As String
            Get
                Return ResourceManager.GetString("Message", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MessageOnExit() As String
            Get
                Return ResourceManager.GetString("MessageOnExit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Messages() As String
            Get
                Return ResourceManager.GetString("Messages", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MinExpValue() As String
            Get
                Return ResourceManager.GetString("MinExpValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MinimizeImage() As String
            Get
                Return ResourceManager.GetString("MinimizeImage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MinQty() As String
            Get
                Return ResourceManager.GetString("MinQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property minQtyAlart() As String
            Get
                Return ResourceManager.GetString("minQtyAlart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MLang() As String
            Get
                Return ResourceManager.GetString("MLang", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mofawadiah() As String
            Get
                Return ResourceManager.GetString("Mofawadiah", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Monday() As String
            Get
                Return ResourceManager.GetString("Monday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MoneyValue() As String
            Get
                Return ResourceManager.GetString("MoneyValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property month() As String
            Get
                Return ResourceManager.GetString("month", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MonthChart() As String
            Get
                Return ResourceManager.GetString("MonthChart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MonthPreChart() As String
            Get
                Return ResourceManager.GetString("MonthPreChart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Move() As String
            Get
                Return ResourceManager.GetString("Move", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MoveQuantity() As String
            Get
                Return ResourceManager.GetString("MoveQuantity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MovingQuantity() As String
            Get
                Return ResourceManager.GetString("MovingQuantity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MPrinter() As String
            Get
                Return ResourceManager.GetString("MPrinter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MReports() As String
            Get
                Return ResourceManager.GetString("MReports", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MSave() As String
            Get
                Return ResourceManager.GetString("MSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Msg() As String
            Get
                Return ResourceManager.GetString("Msg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgConnectDB() As String
            Get
                Return ResourceManager.GetString("MsgConnectDB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Name() As String
            Get
                Return ResourceManager.GetString("Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NameProduct() As String
            Get
                Return ResourceManager.GetString("NameProduct", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NationalNo() As String
            Get
                Return ResourceManager.GetString("NationalNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NeedStamp() As String
            Get
                Return ResourceManager.GetString("NeedStamp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property New1() As String
            Get
                Return ResourceManager.GetString("New1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NewCost() As String
            Get
                Return ResourceManager.GetString("NewCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NewCust() As String
            Get
                Return ResourceManager.GetString("NewCust", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NewName() As String
            Get
                Return ResourceManager.GetString("NewName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NewQty() As String
            Get
                Return ResourceManager.GetString("NewQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NextCreateDB() As String
            Get
                Return ResourceManager.GetString("NextCreateDB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Nine() As String
            Get
                Return ResourceManager.GetString("Nine", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No() As String
            Get
                Return ResourceManager.GetString("No", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property No1() As String
            Get
                Return ResourceManager.GetString("No1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoInvoicePrinted() As String
            Get
                Return ResourceManager.GetString("NoInvoicePrinted", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NonActive() As String
            Get
                Return ResourceManager.GetString("NonActive", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoOfCopies() As String
            Get
                Return ResourceManager.GetString("NoOfCopies", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoOfCust() As String
            Get
                Return ResourceManager.GetString("NoOfCust", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoOfItems() As String
            Get
                Return ResourceManager.GetString("NoOfItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoOfPrint() As String
            Get
                Return ResourceManager.GetString("NoOfPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoRenew() As String
            Get
                Return ResourceManager.GetString("NoRenew", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAvailable() As String
            Get
                Return ResourceManager.GetString("NotAvailable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Note() As String
            Get
                Return ResourceManager.GetString("Note", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Notes() As String
            Get
                Return ResourceManager.GetString("Notes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotFamilyCombo() As String
            Get
                Return ResourceManager.GetString("NotFamilyCombo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotItem() As String
            Get
                Return ResourceManager.GetString("NotItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NUM() As String
            Get
                Return ResourceManager.GetString("NUM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Number() As String
            Get
                Return ResourceManager.GetString("Number", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NumberofCopies1() As String
            Get
                Return ResourceManager.GetString("NumberofCopies1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NumberOfInvoice() As String
            Get
                Return ResourceManager.GetString("NumberOfInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NumberOfPayments() As String
            Get
                Return ResourceManager.GetString("NumberOfPayments", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OfferName() As String
            Get
                Return ResourceManager.GetString("OfferName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OfferOrder() As String
            Get
                Return ResourceManager.GetString("OfferOrder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OfferPrice() As String
            Get
                Return ResourceManager.GetString("OfferPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OfferPriceChecker() As String
            Get
                Return ResourceManager.GetString("OfferPriceChecker", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OfferQty() As String
            Get
                Return ResourceManager.GetString("OfferQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ok() As String
            Get
                Return ResourceManager.GetString("Ok", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OkActive() As String
            Get
                Return ResourceManager.GetString("OkActive", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OKButton() As String
            Get
                Return ResourceManager.GetString("OKButton", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OkRenew() As String
            Get
                Return ResourceManager.GetString("OkRenew", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property okUpdate() As String
            Get
                Return ResourceManager.GetString("okUpdate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OldFromDate() As String
            Get
                Return ResourceManager.GetString("OldFromDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OldItems() As String
            Get
                Return ResourceManager.GetString("OldItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OldQty() As String
            Get
                Return ResourceManager.GetString("OldQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OldSupplier() As String
            Get
                Return ResourceManager.GetString("OldSupplier", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OldToDate() As String
            Get
                Return ResourceManager.GetString("OldToDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OnBank() As String
            Get
                Return ResourceManager.GetString("OnBank", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property One() As String
            Get
                Return ResourceManager.GetString("One", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OneProdect() As String
            Get
                Return ResourceManager.GetString("OneProdect", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OnGroup() As String
            Get
                Return ResourceManager.GetString("OnGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OnlyReturnProcess() As String
            Get
                Return ResourceManager.GetString("OnlyReturnProcess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpenCash() As String
            Get
                Return ResourceManager.GetString("OpenCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpenDrawer() As String
            Get
                Return ResourceManager.GetString("OpenDrawer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpenImg() As String
            Get
                Return ResourceManager.GetString("OpenImg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpenItemNo() As String
            Get
                Return ResourceManager.GetString("OpenItemNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpenLightCode() As String
            Get
                Return ResourceManager.GetString("OpenLightCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpenTime() As String
            Get
                Return ResourceManager.GetString("OpenTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Order() As String
            Get
                Return ResourceManager.GetString("Order", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderCancel() As String
            Get
                Return ResourceManager.GetString("OrderCancel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderCash() As String
            Get
                Return ResourceManager.GetString("OrderCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderDate() As String
            Get
                Return ResourceManager.GetString("OrderDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderedValue() As String
            Get
                Return ResourceManager.GetString("OrderedValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderInformation() As String
            Get
                Return ResourceManager.GetString("OrderInformation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Orderlanguage() As String
            Get
                Return ResourceManager.GetString("Orderlanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderNo() As String
            Get
                Return ResourceManager.GetString("OrderNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderPrinter() As String
            Get
                Return ResourceManager.GetString("OrderPrinter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderSave() As String
            Get
                Return ResourceManager.GetString("OrderSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderSettings() As String
            Get
                Return ResourceManager.GetString("OrderSettings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderSubTotal() As String
            Get
                Return ResourceManager.GetString("OrderSubTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderTax() As String
            Get
                Return ResourceManager.GetString("OrderTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderType() As String
            Get
                Return ResourceManager.GetString("OrderType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderXPosition() As String
            Get
                Return ResourceManager.GetString("OrderXPosition", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OrderYPosition() As String
            Get
                Return ResourceManager.GetString("OrderYPosition", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OutCountAll() As String
            Get
                Return ResourceManager.GetString("OutCountAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OutCountItems() As String
            Get
                Return ResourceManager.GetString("OutCountItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OutCountItemsAll() As String
            Get
                Return ResourceManager.GetString("OutCountItemsAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OutEmpName() As String
            Get
                Return ResourceManager.GetString("OutEmpName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OutEndDate() As String
            Get
                Return ResourceManager.GetString("OutEndDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OutFromCash() As String
            Get
                Return ResourceManager.GetString("OutFromCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OutPointName() As String
            Get
                Return ResourceManager.GetString("OutPointName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OutPrintReport() As String
            Get
                Return ResourceManager.GetString("OutPrintReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OutPurchase() As String
            Get
                Return ResourceManager.GetString("OutPurchase", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OutStartDate() As String
            Get
                Return ResourceManager.GetString("OutStartDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Owner() As String
            Get
                Return ResourceManager.GetString("Owner", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PADesc() As String
            Get
                Return ResourceManager.GetString("PADesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Paid_Value() As String
            Get
                Return ResourceManager.GetString("Paid_Value", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PaidValue() As String
            Get
                Return ResourceManager.GetString("PaidValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PaidValue11() As String
            Get
                Return ResourceManager.GetString("PaidValue11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PaperChekNo() As String
            Get
                Return ResourceManager.GetString("PaperChekNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PartGroup() As String
            Get
                Return ResourceManager.GetString("PartGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PartPrecision() As String
            Get
                Return ResourceManager.GetString("PartPrecision", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PartReturnInv() As String
            Get
                Return ResourceManager.GetString("PartReturnInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PassEmpOrder() As String
            Get
                Return ResourceManager.GetString("PassEmpOrder", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
