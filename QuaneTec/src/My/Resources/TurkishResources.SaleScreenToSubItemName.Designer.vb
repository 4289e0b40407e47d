Namespace My.Resources
    
    Partial Friend Class TurkishResources
        
        Friend Shared ReadOnly Property SaleScreen() As String
            Get
                Return ResourceManager.GetString("SaleScreen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaleScreenIsVisible() As String
            Get
                Return ResourceManager.GetString("SaleScreenIsVisible", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesCustomers() As String
            Get
                Return ResourceManager.GetString("SalesCustomers", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesDetails() As String
            Get
                Return ResourceManager.GetString("SalesDetails", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesGift() As String
            Get
                Return ResourceManager.GetString("SalesGift", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property salesitems() As String
            Get
                Return ResourceManager.GetString("salesitems", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Salesman() As String
            Get
                Return ResourceManager.GetString("Salesman", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesManInfo() As String
            Get
                Return ResourceManager.GetString("SalesManInfo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesManName() As String
            Get
                Return ResourceManager.GetString("SalesManName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesManNo() As String
            Get
                Return ResourceManager.GetString("SalesManNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesPrice() As String
            Get
                Return ResourceManager.GetString("SalesPrice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesProductbygroup() As String
            Get
                Return ResourceManager.GetString("SalesProductbygroup", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesRep() As String
            Get
                Return ResourceManager.GetString("SalesRep", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesReport() As String
            Get
                Return ResourceManager.GetString("SalesReport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesReports() As String
            Get
                Return ResourceManager.GetString("SalesReports", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesStatistics() As String
            Get
                Return ResourceManager.GetString("SalesStatistics", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesTaxReports() As String
            Get
                Return ResourceManager.GetString("SalesTaxReports", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SalesValue() As String
            Get
                Return ResourceManager.GetString("SalesValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SameItem() As String
            Get
                Return ResourceManager.GetString("SameItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Sample() As String
            Get
                Return ResourceManager.GetString("Sample", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Saturday() As String
            Get
                Return ResourceManager.GetString("Saturday", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Save() As String
            Get
                Return ResourceManager.GetString("Save", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Save5() As String
            Get
                Return ResourceManager.GetString("Save5", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveAccInteg() As String
            Get
                Return ResourceManager.GetString("SaveAccInteg", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveAllBranches() As String
            Get
                Return ResourceManager.GetString("SaveAllBranches", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property saveApi() As String
            Get
                Return ResourceManager.GetString("saveApi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveBarcode() As String
            Get
                Return ResourceManager.GetString("SaveBarcode", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveBarcodeOption() As String
            Get
                Return ResourceManager.GetString("SaveBarcodeOption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveBlack() As String
            Get
                Return ResourceManager.GetString("SaveBlack", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveCards() As String
            Get
                Return ResourceManager.GetString("SaveCards", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveChange() As String
            Get
                Return ResourceManager.GetString("SaveChange", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveDefault() As String
            Get
                Return ResourceManager.GetString("SaveDefault", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveDelivery() As String
            Get
                Return ResourceManager.GetString("SaveDelivery", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveDisplayScreen() As String
            Get
                Return ResourceManager.GetString("SaveDisplayScreen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveDone() As String
            Get
                Return ResourceManager.GetString("SaveDone", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveGeneral() As String
            Get
                Return ResourceManager.GetString("SaveGeneral", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveImage() As String
            Get
                Return ResourceManager.GetString("SaveImage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveImage1() As String
            Get
                Return ResourceManager.GetString("SaveImage1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveInvoice() As String
            Get
                Return ResourceManager.GetString("SaveInvoice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Savekitchen() As String
            Get
                Return ResourceManager.GetString("Savekitchen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveNext() As String
            Get
                Return ResourceManager.GetString("SaveNext", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SavePoint() As String
            Get
                Return ResourceManager.GetString("SavePoint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveQty() As String
            Get
                Return ResourceManager.GetString("SaveQty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveSalePrice() As String
            Get
                Return ResourceManager.GetString("SaveSalePrice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveSalesScreenSettings() As String
            Get
                Return ResourceManager.GetString("SaveSalesScreenSettings", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveSellScreen() As String
            Get
                Return ResourceManager.GetString("SaveSellScreen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveSetup() As String
            Get
                Return ResourceManager.GetString("SaveSetup", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveTranss() As String
            Get
                Return ResourceManager.GetString("SaveTranss", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveTransTax() As String
            Get
                Return ResourceManager.GetString("SaveTransTax", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveUpdat() As String
            Get
                Return ResourceManager.GetString("SaveUpdat", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Savewait() As String
            Get
                Return ResourceManager.GetString("Savewait", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property scale() As String
            Get
                Return ResourceManager.GetString("scale", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScaleGroup() As String
            Get
                Return ResourceManager.GetString("ScaleGroup", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScaleItem() As String
            Get
                Return ResourceManager.GetString("ScaleItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScaleItems() As String
            Get
                Return ResourceManager.GetString("ScaleItems", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScaleKey() As String
            Get
                Return ResourceManager.GetString("ScaleKey", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScaleModel() As String
            Get
                Return ResourceManager.GetString("ScaleModel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScaleName() As String
            Get
                Return ResourceManager.GetString("ScaleName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScalePrice() As String
            Get
                Return ResourceManager.GetString("ScalePrice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScaleRun() As String
            Get
                Return ResourceManager.GetString("ScaleRun", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScaleSettings() As String
            Get
                Return ResourceManager.GetString("ScaleSettings", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScaleType() As String
            Get
                Return ResourceManager.GetString("ScaleType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScaleWeight() As String
            Get
                Return ResourceManager.GetString("ScaleWeight", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScheduleEmp() As String
            Get
                Return ResourceManager.GetString("ScheduleEmp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Screen() As String
            Get
                Return ResourceManager.GetString("Screen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScreenDesc() As String
            Get
                Return ResourceManager.GetString("ScreenDesc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScreenForm() As String
            Get
                Return ResourceManager.GetString("ScreenForm", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScreenNo() As String
            Get
                Return ResourceManager.GetString("ScreenNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScreenPosX() As String
            Get
                Return ResourceManager.GetString("ScreenPosX", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ScreenPosY() As String
            Get
                Return ResourceManager.GetString("ScreenPosY", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property screensize() As String
            Get
                Return ResourceManager.GetString("screensize", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Search() As String
            Get
                Return ResourceManager.GetString("Search", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SearchAboutItemByName() As String
            Get
                Return ResourceManager.GetString("SearchAboutItemByName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SearchInStore() As String
            Get
                Return ResourceManager.GetString("SearchInStore", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SearchItems() As String
            Get
                Return ResourceManager.GetString("SearchItems", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SearchSubject() As String
            Get
                Return ResourceManager.GetString("SearchSubject", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SearchTrans() As String
            Get
                Return ResourceManager.GetString("SearchTrans", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SeclecedChoosItem() As String
            Get
                Return ResourceManager.GetString("SeclecedChoosItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SeclecedItem() As String
            Get
                Return ResourceManager.GetString("SeclecedItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SecondaryURl() As String
            Get
                Return ResourceManager.GetString("SecondaryURl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SecondInvoice() As String
            Get
                Return ResourceManager.GetString("SecondInvoice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property secretKey() As String
            Get
                Return ResourceManager.GetString("secretKey", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SecretKeyTax() As String
            Get
                Return ResourceManager.GetString("SecretKeyTax", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SecurityKey() As String
            Get
                Return ResourceManager.GetString("SecurityKey", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Seiral() As String
            Get
                Return ResourceManager.GetString("Seiral", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelctTypeBuss() As String
            Get
                Return ResourceManager.GetString("SelctTypeBuss", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectAll() As String
            Get
                Return ResourceManager.GetString("SelectAll", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectAllBranches() As String
            Get
                Return ResourceManager.GetString("SelectAllBranches", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectAllProduct() As String
            Get
                Return ResourceManager.GetString("SelectAllProduct", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectAllUpdated() As String
            Get
                Return ResourceManager.GetString("SelectAllUpdated", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectAtLeastOne() As String
            Get
                Return ResourceManager.GetString("SelectAtLeastOne", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Selected() As String
            Get
                Return ResourceManager.GetString("Selected", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectedItem() As String
            Get
                Return ResourceManager.GetString("SelectedItem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectedRetInvoice() As String
            Get
                Return ResourceManager.GetString("SelectedRetInvoice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectFile() As String
            Get
                Return ResourceManager.GetString("SelectFile", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectionColorText1() As String
            Get
                Return ResourceManager.GetString("SelectionColorText1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property selectionColorText2() As String
            Get
                Return ResourceManager.GetString("selectionColorText2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectionItemColor1() As String
            Get
                Return ResourceManager.GetString("SelectionItemColor1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectionItemColor2() As String
            Get
                Return ResourceManager.GetString("SelectionItemColor2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property selectlang() As String
            Get
                Return ResourceManager.GetString("selectlang", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectLogo() As String
            Get
                Return ResourceManager.GetString("SelectLogo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectPersonInfo() As String
            Get
                Return ResourceManager.GetString("SelectPersonInfo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectYourBack() As String
            Get
                Return ResourceManager.GetString("SelectYourBack", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellCasheir() As String
            Get
                Return ResourceManager.GetString("SellCasheir", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellCashierWS() As String
            Get
                Return ResourceManager.GetString("SellCashierWS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellCost() As String
            Get
                Return ResourceManager.GetString("SellCost", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellCust() As String
            Get
                Return ResourceManager.GetString("SellCust", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellDate() As String
            Get
                Return ResourceManager.GetString("SellDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellDate11() As String
            Get
                Return ResourceManager.GetString("SellDate11", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellDateWS() As String
            Get
                Return ResourceManager.GetString("SellDateWS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellDiscountPer() As String
            Get
                Return ResourceManager.GetString("SellDiscountPer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellInvNo() As String
            Get
                Return ResourceManager.GetString("SellInvNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellInvValue() As String
            Get
                Return ResourceManager.GetString("SellInvValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellItemBarcode() As String
            Get
                Return ResourceManager.GetString("SellItemBarcode", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellLinmit() As String
            Get
                Return ResourceManager.GetString("SellLinmit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellMasterNo() As String
            Get
                Return ResourceManager.GetString("SellMasterNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellMasterWSType() As String
            Get
                Return ResourceManager.GetString("SellMasterWSType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellPrice() As String
            Get
                Return ResourceManager.GetString("SellPrice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellPrice22() As String
            Get
                Return ResourceManager.GetString("SellPrice22", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellPriceInOffer() As String
            Get
                Return ResourceManager.GetString("SellPriceInOffer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellPriceWS() As String
            Get
                Return ResourceManager.GetString("SellPriceWS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellProfit() As String
            Get
                Return ResourceManager.GetString("SellProfit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellPtoductsDesc() As String
            Get
                Return ResourceManager.GetString("SellPtoductsDesc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellPtoductsDescWS() As String
            Get
                Return ResourceManager.GetString("SellPtoductsDescWS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellQty() As String
            Get
                Return ResourceManager.GetString("SellQty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellSellPrice() As String
            Get
                Return ResourceManager.GetString("SellSellPrice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellTime() As String
            Get
                Return ResourceManager.GetString("SellTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellTime11() As String
            Get
                Return ResourceManager.GetString("SellTime11", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellTimeWS() As String
            Get
                Return ResourceManager.GetString("SellTimeWS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellTotalPrice() As String
            Get
                Return ResourceManager.GetString("SellTotalPrice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellTotalPriceWS() As String
            Get
                Return ResourceManager.GetString("SellTotalPriceWS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SellType() As String
            Get
                Return ResourceManager.GetString("SellType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Send() As String
            Get
                Return ResourceManager.GetString("Send", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SendKey() As String
            Get
                Return ResourceManager.GetString("SendKey", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SendMsgToCust() As String
            Get
                Return ResourceManager.GetString("SendMsgToCust", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SendTime() As String
            Get
                Return ResourceManager.GetString("SendTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Serial() As String
            Get
                Return ResourceManager.GetString("Serial", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SerialItemName() As String
            Get
                Return ResourceManager.GetString("SerialItemName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SerialNo() As String
            Get
                Return ResourceManager.GetString("SerialNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SerialOneOnly() As String
            Get
                Return ResourceManager.GetString("SerialOneOnly", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SerialPrint() As String
            Get
                Return ResourceManager.GetString("SerialPrint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SerialPrint2() As String
            Get
                Return ResourceManager.GetString("SerialPrint2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SerialsNo() As String
            Get
                Return ResourceManager.GetString("SerialsNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ServePoint() As String
            Get
                Return ResourceManager.GetString("ServePoint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ServerName() As String
            Get
                Return ResourceManager.GetString("ServerName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Service() As String
            Get
                Return ResourceManager.GetString("Service", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Services() As String
            Get
                Return ResourceManager.GetString("Services", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ServicesValue() As String
            Get
                Return ResourceManager.GetString("ServicesValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SERVICETOTAL() As String
            Get
                Return ResourceManager.GetString("SERVICETOTAL", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SetOk() As String
            Get
                Return ResourceManager.GetString("SetOk", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Setting() As String
            Get
                Return ResourceManager.GetString("Setting", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingAPI() As String
            Get
                Return ResourceManager.GetString("SettingAPI", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingPrograme() As String
            Get
                Return ResourceManager.GetString("SettingPrograme", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Settings() As String
            Get
                Return ResourceManager.GetString("Settings", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingSizeLable() As String
            Get
                Return ResourceManager.GetString("SettingSizeLable", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SettingTab() As String
            Get
                Return ResourceManager.GetString("SettingTab", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SetUp() As String
            Get
                Return ResourceManager.GetString("SetUp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SetUpScreen() As String
            Get
                Return ResourceManager.GetString("SetUpScreen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShareExpenses() As String
            Get
                Return ResourceManager.GetString("ShareExpenses", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property shift() As String
            Get
                Return ResourceManager.GetString("shift", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShilfTag() As String
            Get
                Return ResourceManager.GetString("ShilfTag", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Shipping() As String
            Get
                Return ResourceManager.GetString("Shipping", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortcutGroup() As String
            Get
                Return ResourceManager.GetString("ShortcutGroup", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortcutItems() As String
            Get
                Return ResourceManager.GetString("ShortcutItems", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortName() As String
            Get
                Return ResourceManager.GetString("ShortName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShortSubCat() As String
            Get
                Return ResourceManager.GetString("ShortSubCat", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Show() As String
            Get
                Return ResourceManager.GetString("Show", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Show2() As String
            Get
                Return ResourceManager.GetString("Show2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowAcc() As String
            Get
                Return ResourceManager.GetString("ShowAcc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowAllCustomers() As String
            Get
                Return ResourceManager.GetString("ShowAllCustomers", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowAllInvoice() As String
            Get
                Return ResourceManager.GetString("ShowAllInvoice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowAllPaymentsType() As String
            Get
                Return ResourceManager.GetString("ShowAllPaymentsType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowBackup() As String
            Get
                Return ResourceManager.GetString("ShowBackup", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowCost() As String
            Get
                Return ResourceManager.GetString("ShowCost", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowExternalSuppliers() As String
            Get
                Return ResourceManager.GetString("ShowExternalSuppliers", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowExtSupp() As String
            Get
                Return ResourceManager.GetString("ShowExtSupp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowInPurchases() As String
            Get
                Return ResourceManager.GetString("ShowInPurchases", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowItemOfGroup() As String
            Get
                Return ResourceManager.GetString("ShowItemOfGroup", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowOrderSecreen() As String
            Get
                Return ResourceManager.GetString("ShowOrderSecreen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowPrice() As String
            Get
                Return ResourceManager.GetString("ShowPrice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowPrice2ItemCard() As String
            Get
                Return ResourceManager.GetString("ShowPrice2ItemCard", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowProducts() As String
            Get
                Return ResourceManager.GetString("ShowProducts", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowPurchases() As String
            Get
                Return ResourceManager.GetString("ShowPurchases", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowQtyBtn() As String
            Get
                Return ResourceManager.GetString("ShowQtyBtn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowReturnInv() As String
            Get
                Return ResourceManager.GetString("ShowReturnInv", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowSales() As String
            Get
                Return ResourceManager.GetString("ShowSales", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowScaleItems() As String
            Get
                Return ResourceManager.GetString("ShowScaleItems", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowSearchFromBarcode() As String
            Get
                Return ResourceManager.GetString("ShowSearchFromBarcode", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowSpecialReport() As String
            Get
                Return ResourceManager.GetString("ShowSpecialReport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowStoreSale() As String
            Get
                Return ResourceManager.GetString("ShowStoreSale", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowTaxButton() As String
            Get
                Return ResourceManager.GetString("ShowTaxButton", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowTotalInPrintInv() As String
            Get
                Return ResourceManager.GetString("ShowTotalInPrintInv", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowType() As String
            Get
                Return ResourceManager.GetString("ShowType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShowZeroQty() As String
            Get
                Return ResourceManager.GetString("ShowZeroQty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SingleZero() As String
            Get
                Return ResourceManager.GetString("SingleZero", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Siven() As String
            Get
                Return ResourceManager.GetString("Siven", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Six() As String
            Get
                Return ResourceManager.GetString("Six", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SixDigit() As String
            Get
                Return ResourceManager.GetString("SixDigit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SMS() As String
            Get
                Return ResourceManager.GetString("SMS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SN() As String
            Get
                Return ResourceManager.GetString("SN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SortByDes() As String
            Get
                Return ResourceManager.GetString("SortByDes", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SortByID() As String
            Get
                Return ResourceManager.GetString("SortByID", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SortWidth() As String
            Get
                Return ResourceManager.GetString("SortWidth", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property space() As String
            Get
                Return ResourceManager.GetString("space", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Special() As String
            Get
                Return ResourceManager.GetString("Special", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SplitCustomerOrder() As String
            Get
                Return ResourceManager.GetString("SplitCustomerOrder", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Splitmerge() As String
            Get
                Return ResourceManager.GetString("Splitmerge", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property sqlServerInformation() As String
            Get
                Return ResourceManager.GetString("sqlServerInformation", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SSA() As String
            Get
                Return ResourceManager.GetString("SSA", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SSN() As String
            Get
                Return ResourceManager.GetString("SSN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StaffMeals() As String
            Get
                Return ResourceManager.GetString("StaffMeals", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StartBalanceDays() As String
            Get
                Return ResourceManager.GetString("StartBalanceDays", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StartBegin() As String
            Get
                Return ResourceManager.GetString("StartBegin", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StartContract() As String
            Get
                Return ResourceManager.GetString("StartContract", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StartDate() As String
            Get
                Return ResourceManager.GetString("StartDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StartDiscount() As String
            Get
                Return ResourceManager.GetString("StartDiscount", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StartPhotography() As String
            Get
                Return ResourceManager.GetString("StartPhotography", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StartQty() As String
            Get
                Return ResourceManager.GetString("StartQty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StartTime() As String
            Get
                Return ResourceManager.GetString("StartTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StartWorkDate() As String
            Get
                Return ResourceManager.GetString("StartWorkDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StarWait() As String
            Get
                Return ResourceManager.GetString("StarWait", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Statment() As String
            Get
                Return ResourceManager.GetString("Statment", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StatmentOfAccount() As String
            Get
                Return ResourceManager.GetString("StatmentOfAccount", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Status() As String
            Get
                Return ResourceManager.GetString("Status", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StatusType() As String
            Get
                Return ResourceManager.GetString("StatusType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StockTaking() As String
            Get
                Return ResourceManager.GetString("StockTaking", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StopPhotography() As String
            Get
                Return ResourceManager.GetString("StopPhotography", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StopSale() As String
            Get
                Return ResourceManager.GetString("StopSale", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StorageExp() As String
            Get
                Return ResourceManager.GetString("StorageExp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Store() As String
            Get
                Return ResourceManager.GetString("Store", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Store1() As String
            Get
                Return ResourceManager.GetString("Store1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StoreA() As String
            Get
                Return ResourceManager.GetString("StoreA", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StoreAddress() As String
            Get
                Return ResourceManager.GetString("StoreAddress", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StoreInfo() As String
            Get
                Return ResourceManager.GetString("StoreInfo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StoreName() As String
            Get
                Return ResourceManager.GetString("StoreName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StoreNote() As String
            Get
                Return ResourceManager.GetString("StoreNote", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StorePhone1() As String
            Get
                Return ResourceManager.GetString("StorePhone1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StorePhone2() As String
            Get
                Return ResourceManager.GetString("StorePhone2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StorID() As String
            Get
                Return ResourceManager.GetString("StorID", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property String1() As String
            Get
                Return ResourceManager.GetString("String1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StripDelete() As String
            Get
                Return ResourceManager.GetString("StripDelete", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StripExit() As String
            Get
                Return ResourceManager.GetString("StripExit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StripNew() As String
            Get
                Return ResourceManager.GetString("StripNew", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StripPrint() As String
            Get
                Return ResourceManager.GetString("StripPrint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StripRefresh() As String
            Get
                Return ResourceManager.GetString("StripRefresh", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StripSave() As String
            Get
                Return ResourceManager.GetString("StripSave", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StripSearch() As String
            Get
                Return ResourceManager.GetString("StripSearch", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StripUpdate() As String
            Get
                Return ResourceManager.GetString("StripUpdate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Sub2() As String
            Get
                Return ResourceManager.GetString("Sub2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SubCat() As String
            Get
                Return ResourceManager.GetString("SubCat", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SubCat1() As String
            Get
                Return ResourceManager.GetString("SubCat1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SubCatCust() As String
            Get
                Return ResourceManager.GetString("SubCatCust", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SubCatDesc() As String
            Get
                Return ResourceManager.GetString("SubCatDesc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SubCategory() As String
            Get
                Return ResourceManager.GetString("SubCategory", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SubCatInsert() As String
            Get
                Return ResourceManager.GetString("SubCatInsert", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SubCatNo() As String
            Get
                Return ResourceManager.GetString("SubCatNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SubItemName() As String
            Get
                Return ResourceManager.GetString("SubItemName", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
