Namespace My.Resources

    Partial Friend Module UkrainianResources

        Friend ReadOnly Property RepCommitionValue() As String
            Get
                Return ResourceManager.GetString("RepCommitionValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepFromDate() As String
            Get
                Return ResourceManager.GetString("RepFromDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepFromHour() As String
            Get
                Return ResourceManager.GetString("RepFromHour", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepItem() As String
            Get
                Return ResourceManager.GetString("RepItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property replaceOldProducts() As String
            Get
                Return ResourceManager.GetString("replaceOldProducts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReplaceP1P2() As String
            Get
                Return ResourceManager.GetString("ReplaceP1P2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReplaceProducts() As String
            Get
                Return ResourceManager.GetString("ReplaceProducts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepOrderType() As String
            Get
                Return ResourceManager.GetString("RepOrderType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportsLanguage() As String
            Get
                Return ResourceManager.GetString("ReportsLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReportsType() As String
            Get
                Return ResourceManager.GetString("ReportsType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepPrintAllSuppliers() As String
            Get
                Return ResourceManager.GetString("RepPrintAllSuppliers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RePrint() As String
            Get
                Return ResourceManager.GetString("RePrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RePrintDays() As String
            Get
                Return ResourceManager.GetString("RePrintDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RePrintInv() As String
            Get
                Return ResourceManager.GetString("RePrintInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepSerialNo() As String
            Get
                Return ResourceManager.GetString("RepSerialNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepSupplierName() As String
            Get
                Return ResourceManager.GetString("RepSupplierName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepToDate() As String
            Get
                Return ResourceManager.GetString("RepToDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepToHour() As String
            Get
                Return ResourceManager.GetString("RepToHour", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepTotalInv() As String
            Get
                Return ResourceManager.GetString("RepTotalInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepTotalSales() As String
            Get
                Return ResourceManager.GetString("RepTotalSales", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RequestReport() As String
            Get
                Return ResourceManager.GetString("RequestReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Required() As String
            Get
                Return ResourceManager.GetString("Required", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ResivedDone() As String
            Get
                Return ResourceManager.GetString("ResivedDone", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ResponsiblePoint() As String
            Get
                Return ResourceManager.GetString("ResponsiblePoint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property restore() As String
            Get
                Return ResourceManager.GetString("restore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RetInv() As String
            Get
                Return ResourceManager.GetString("RetInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RetInvoiceNumber() As String
            Get
                Return ResourceManager.GetString("RetInvoiceNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Retry() As String
            Get
                Return ResourceManager.GetString("Retry", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RetS() As String
            Get
                Return ResourceManager.GetString("RetS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RetSellDate() As String
            Get
                Return ResourceManager.GetString("RetSellDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RetSellTime() As String
            Get
                Return ResourceManager.GetString("RetSellTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RetTotal() As String
            Get
                Return ResourceManager.GetString("RetTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnCash() As String
            Get
                Return ResourceManager.GetString("ReturnCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnDate() As String
            Get
                Return ResourceManager.GetString("ReturnDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnFromDate() As String
            Get
                Return ResourceManager.GetString("ReturnFromDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnFromInvoice() As String
            Get
                Return ResourceManager.GetString("ReturnFromInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnInLocalMoney() As String
            Get
                Return ResourceManager.GetString("ReturnInLocalMoney", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnInv() As String
            Get
                Return ResourceManager.GetString("ReturnInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnInvoiceByCasheir() As String
            Get
                Return ResourceManager.GetString("ReturnInvoiceByCasheir", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnItems() As String
            Get
                Return ResourceManager.GetString("ReturnItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnProduct() As String
            Get
                Return ResourceManager.GetString("ReturnProduct", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnPurchasesAccount() As String
            Get
                Return ResourceManager.GetString("ReturnPurchasesAccount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnSalesAccount() As String
            Get
                Return ResourceManager.GetString("ReturnSalesAccount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnsProduct() As String
            Get
                Return ResourceManager.GetString("ReturnsProduct", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnTime() As String
            Get
                Return ResourceManager.GetString("ReturnTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnValidity() As String
            Get
                Return ResourceManager.GetString("ReturnValidity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReturnValue() As String
            Get
                Return ResourceManager.GetString("ReturnValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReUserPass() As String
            Get
                Return ResourceManager.GetString("ReUserPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReviewCostsBySup() As String
            Get
                Return ResourceManager.GetString("ReviewCostsBySup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RImagePath() As String
            Get
                Return ResourceManager.GetString("RImagePath", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RIsConnectedToPort() As String
            Get
                Return ResourceManager.GetString("RIsConnectedToPort", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RIsPerHour() As String
            Get
                Return ResourceManager.GetString("RIsPerHour", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RName() As String
            Get
                Return ResourceManager.GetString("RName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RoomID() As String
            Get
                Return ResourceManager.GetString("RoomID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RptEtlafAndParts() As String
            Get
                Return ResourceManager.GetString("RptEtlafAndParts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RptReceiptVoucher() As String
            Get
                Return ResourceManager.GetString("RptReceiptVoucher", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RptSalesForSuppliers() As String
            Get
                Return ResourceManager.GetString("RptSalesForSuppliers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RRoomID() As String
            Get
                Return ResourceManager.GetString("RRoomID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RTableBarcode() As String
            Get
                Return ResourceManager.GetString("RTableBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RTableNumber() As String
            Get
                Return ResourceManager.GetString("RTableNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RunCompare() As String
            Get
                Return ResourceManager.GetString("RunCompare", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RunItemBalance() As String
            Get
                Return ResourceManager.GetString("RunItemBalance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RunRpt() As String
            Get
                Return ResourceManager.GetString("RunRpt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sa() As String
            Get
                Return ResourceManager.GetString("sa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Sale() As String
            Get
                Return ResourceManager.GetString("Sale", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaleInv() As String
            Get
                Return ResourceManager.GetString("SaleInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalePrice() As String
            Get
                Return ResourceManager.GetString("SalePrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaleProduct() As String
            Get
                Return ResourceManager.GetString("SaleProduct", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesAccordingDate() As String
            Get
                Return ResourceManager.GetString("SalesAccordingDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesAccordingDay() As String
            Get
                Return ResourceManager.GetString("SalesAccordingDay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesAccount() As String
            Get
                Return ResourceManager.GetString("SalesAccount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesByDate() As String
            Get
                Return ResourceManager.GetString("SalesByDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesByDay() As String
            Get
                Return ResourceManager.GetString("SalesByDay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesCard() As String
            Get
                Return ResourceManager.GetString("SalesCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaleScreen() As String
            Get
                Return ResourceManager.GetString("SaleScreen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaleScreenIsVisible() As String
            Get
                Return ResourceManager.GetString("SaleScreenIsVisible", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesCustomers() As String
            Get
                Return ResourceManager.GetString("SalesCustomers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesDetails() As String
            Get
                Return ResourceManager.GetString("SalesDetails", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesGift() As String
            Get
                Return ResourceManager.GetString("SalesGift", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property salesitems() As String
            Get
                Return ResourceManager.GetString("salesitems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Salesman() As String
            Get
                Return ResourceManager.GetString("Salesman", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesManInfo() As String
            Get
                Return ResourceManager.GetString("SalesManInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesManName() As String
            Get
                Return ResourceManager.GetString("SalesManName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesManNo() As String
            Get
                Return ResourceManager.GetString("SalesManNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesPrice() As String
            Get
                Return ResourceManager.GetString("SalesPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesProductbygroup() As String
            Get
                Return ResourceManager.GetString("SalesProductbygroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesProducts() As String
            Get
                Return ResourceManager.GetString("SalesProducts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesRep() As String
            Get
                Return ResourceManager.GetString("SalesRep", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesReport() As String
            Get
                Return ResourceManager.GetString("SalesReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesReports() As String
            Get
                Return ResourceManager.GetString("SalesReports", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesStatistics() As String
            Get
                Return ResourceManager.GetString("SalesStatistics", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesTaxReports() As String
            Get
                Return ResourceManager.GetString("SalesTaxReports", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SalesValue() As String
            Get
                Return ResourceManager.GetString("SalesValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SameItem() As String
            Get
                Return ResourceManager.GetString("SameItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Sample() As String
            Get
                Return ResourceManager.GetString("Sample", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Saturday() As String
            Get
                Return ResourceManager.GetString("Saturday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Save() As String
            Get
                Return ResourceManager.GetString("Save", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Save5() As String
            Get
                Return ResourceManager.GetString("Save5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveAccInteg() As String
            Get
                Return ResourceManager.GetString("SaveAccInteg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveAllBranches() As String
            Get
                Return ResourceManager.GetString("SaveAllBranches", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property saveApi() As String
            Get
                Return ResourceManager.GetString("saveApi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveBarcode() As String
            Get
                Return ResourceManager.GetString("SaveBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveBarcodeOption() As String
            Get
                Return ResourceManager.GetString("SaveBarcodeOption", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveBlack() As String
            Get
                Return ResourceManager.GetString("SaveBlack", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveChange() As String
            Get
                Return ResourceManager.GetString("SaveChange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveDefault() As String
            Get
                Return ResourceManager.GetString("SaveDefault", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveDelivery() As String
            Get
                Return ResourceManager.GetString("SaveDelivery", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveDisplayScreen() As String
            Get
                Return ResourceManager.GetString("SaveDisplayScreen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveDone() As String
            Get
                Return ResourceManager.GetString("SaveDone", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveGeneral() As String
            Get
                Return ResourceManager.GetString("SaveGeneral", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveImage() As String
            Get
                Return ResourceManager.GetString("SaveImage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveImage1() As String
            Get
                Return ResourceManager.GetString("SaveImage1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveInvoice() As String
            Get
                Return ResourceManager.GetString("SaveInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Savekitchen() As String
            Get
                Return ResourceManager.GetString("Savekitchen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveNext() As String
            Get
                Return ResourceManager.GetString("SaveNext", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SavePoint() As String
            Get
                Return ResourceManager.GetString("SavePoint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveQty() As String
            Get
                Return ResourceManager.GetString("SaveQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveSalePrice() As String
            Get
                Return ResourceManager.GetString("SaveSalePrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveSalesScreenSettings() As String
            Get
                Return ResourceManager.GetString("SaveSalesScreenSettings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveSellScreen() As String
            Get
                Return ResourceManager.GetString("SaveSellScreen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveTransTax() As String
            Get
                Return ResourceManager.GetString("SaveTransTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SaveUpdat() As String
            Get
                Return ResourceManager.GetString("SaveUpdat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Savewait() As String
            Get
                Return ResourceManager.GetString("Savewait", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property scale() As String
            Get
                Return ResourceManager.GetString("scale", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScaleGroup() As String
            Get
                Return ResourceManager.GetString("ScaleGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScaleItem() As String
            Get
                Return ResourceManager.GetString("ScaleItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScaleItems() As String
            Get
                Return ResourceManager.GetString("ScaleItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScaleKey() As String
            Get
                Return ResourceManager.GetString("ScaleKey", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScaleModel() As String
            Get
                Return ResourceManager.GetString("ScaleModel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScaleName() As String
            Get
                Return ResourceManager.GetString("ScaleName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScalePrice() As String
            Get
                Return ResourceManager.GetString("ScalePrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScaleRun() As String
            Get
                Return ResourceManager.GetString("ScaleRun", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScaleSettings() As String
            Get
                Return ResourceManager.GetString("ScaleSettings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScaleType() As String
            Get
                Return ResourceManager.GetString("ScaleType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScaleWeight() As String
            Get
                Return ResourceManager.GetString("ScaleWeight", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScheduleEmp() As String
            Get
                Return ResourceManager.GetString("ScheduleEmp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Screen() As String
            Get
                Return ResourceManager.GetString("Screen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScreenDesc() As String
            Get
                Return ResourceManager.GetString("ScreenDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScreenForm() As String
            Get
                Return ResourceManager.GetString("ScreenForm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScreenNo() As String
            Get
                Return ResourceManager.GetString("ScreenNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScreenPosX() As String
            Get
                Return ResourceManager.GetString("ScreenPosX", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ScreenPosY() As String
            Get
                Return ResourceManager.GetString("ScreenPosY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property screensize() As String
            Get
                Return ResourceManager.GetString("screensize", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Search() As String
            Get
                Return ResourceManager.GetString("Search", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SearchAboutItemByName() As String
            Get
                Return ResourceManager.GetString("SearchAboutItemByName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SearchInStore() As String
            Get
                Return ResourceManager.GetString("SearchInStore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SearchItems() As String
            Get
                Return ResourceManager.GetString("SearchItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SearchSubject() As String
            Get
                Return ResourceManager.GetString("SearchSubject", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SearchTrans() As String
            Get
                Return ResourceManager.GetString("SearchTrans", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SeclecedChoosItem() As String
            Get
                Return ResourceManager.GetString("SeclecedChoosItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SeclecedItem() As String
            Get
                Return ResourceManager.GetString("SeclecedItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SecondInvoice() As String
            Get
                Return ResourceManager.GetString("SecondInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SecurityKey() As String
            Get
                Return ResourceManager.GetString("SecurityKey", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Seiral() As String
            Get
                Return ResourceManager.GetString("Seiral", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectAll() As String
            Get
                Return ResourceManager.GetString("SelectAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectAllBranches() As String
            Get
                Return ResourceManager.GetString("SelectAllBranches", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectAllProduct() As String
            Get
                Return ResourceManager.GetString("SelectAllProduct", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectAllUpdated() As String
            Get
                Return ResourceManager.GetString("SelectAllUpdated", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectAtLeastOne() As String
            Get
                Return ResourceManager.GetString("SelectAtLeastOne", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Selected() As String
            Get
                Return ResourceManager.GetString("Selected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectedItem() As String
            Get
                Return ResourceManager.GetString("SelectedItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectedRetInvoice() As String
            Get
                Return ResourceManager.GetString("SelectedRetInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectFile() As String
            Get
                Return ResourceManager.GetString("SelectFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectionColorText1() As String
            Get
                Return ResourceManager.GetString("SelectionColorText1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property selectionColorText2() As String
            Get
                Return ResourceManager.GetString("selectionColorText2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectionItemColor1() As String
            Get
                Return ResourceManager.GetString("SelectionItemColor1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectionItemColor2() As String
            Get
                Return ResourceManager.GetString("SelectionItemColor2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectLogo() As String
            Get
                Return ResourceManager.GetString("SelectLogo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectPersonInfo() As String
            Get
                Return ResourceManager.GetString("SelectPersonInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellCasheir() As String
            Get
                Return ResourceManager.GetString("SellCasheir", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellCashierWS() As String
            Get
                Return ResourceManager.GetString("SellCashierWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellCost() As String
            Get
                Return ResourceManager.GetString("SellCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellCust() As String
            Get
                Return ResourceManager.GetString("SellCust", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellDate() As String
            Get
                Return ResourceManager.GetString("SellDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellDate11() As String
            Get
                Return ResourceManager.GetString("SellDate11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellDateWS() As String
            Get
                Return ResourceManager.GetString("SellDateWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellDiscountPer() As String
            Get
                Return ResourceManager.GetString("SellDiscountPer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellInvNo() As String
            Get
                Return ResourceManager.GetString("SellInvNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellInvValue() As String
            Get
                Return ResourceManager.GetString("SellInvValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellItemBarcode() As String
            Get
                Return ResourceManager.GetString("SellItemBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellLinmit() As String
            Get
                Return ResourceManager.GetString("SellLinmit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellMasterNo() As String
            Get
                Return ResourceManager.GetString("SellMasterNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellMasterWSType() As String
            Get
                Return ResourceManager.GetString("SellMasterWSType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellPrice() As String
            Get
                Return ResourceManager.GetString("SellPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellPrice22() As String
            Get
                Return ResourceManager.GetString("SellPrice22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellPriceInOffer() As String
            Get
                Return ResourceManager.GetString("SellPriceInOffer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellPriceWS() As String
            Get
                Return ResourceManager.GetString("SellPriceWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellProfit() As String
            Get
                Return ResourceManager.GetString("SellProfit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellPtoductsDesc() As String
            Get
                Return ResourceManager.GetString("SellPtoductsDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellPtoductsDescWS() As String
            Get
                Return ResourceManager.GetString("SellPtoductsDescWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellQty() As String
            Get
                Return ResourceManager.GetString("SellQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellSellPrice() As String
            Get
                Return ResourceManager.GetString("SellSellPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellTime() As String
            Get
                Return ResourceManager.GetString("SellTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellTime11() As String
            Get
                Return ResourceManager.GetString("SellTime11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellTimeWS() As String
            Get
                Return ResourceManager.GetString("SellTimeWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellTotalPrice() As String
            Get
                Return ResourceManager.GetString("SellTotalPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellTotalPriceWS() As String
            Get
                Return ResourceManager.GetString("SellTotalPriceWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SellType() As String
            Get
                Return ResourceManager.GetString("SellType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Send() As String
            Get
                Return ResourceManager.GetString("Send", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SendKey() As String
            Get
                Return ResourceManager.GetString("SendKey", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SendMsgToCust() As String
            Get
                Return ResourceManager.GetString("SendMsgToCust", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SendTime() As String
            Get
                Return ResourceManager.GetString("SendTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Serial() As String
            Get
                Return ResourceManager.GetString("Serial", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SerialItemName() As String
            Get
                Return ResourceManager.GetString("SerialItemName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SerialNo() As String
            Get
                Return ResourceManager.GetString("SerialNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SerialOneOnly() As String
            Get
                Return ResourceManager.GetString("SerialOneOnly", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SerialPrint() As String
            Get
                Return ResourceManager.GetString("SerialPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SerialPrint2() As String
            Get
                Return ResourceManager.GetString("SerialPrint2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SerialsNo() As String
            Get
                Return ResourceManager.GetString("SerialsNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ServePoint() As String
            Get
                Return ResourceManager.GetString("ServePoint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ServerName() As String
            Get
                Return ResourceManager.GetString("ServerName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Service() As String
            Get
                Return ResourceManager.GetString("Service", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Services() As String
            Get
                Return ResourceManager.GetString("Services", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ServicesValue() As String
            Get
                Return ResourceManager.GetString("ServicesValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SERVICETOTAL() As String
            Get
                Return ResourceManager.GetString("SERVICETOTAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SetOk() As String
            Get
                Return ResourceManager.GetString("SetOk", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Setting() As String
            Get
                Return ResourceManager.GetString("Setting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SettingAPI() As String
            Get
                Return ResourceManager.GetString("SettingAPI", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SettingPrograme() As String
            Get
                Return ResourceManager.GetString("SettingPrograme", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Settings() As String
            Get
                Return ResourceManager.GetString("Settings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SettingSizeLable() As String
            Get
                Return ResourceManager.GetString("SettingSizeLable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SettingTab() As String
            Get
                Return ResourceManager.GetString("SettingTab", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SetUp() As String
            Get
                Return ResourceManager.GetString("SetUp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShareExpenses() As String
            Get
                Return ResourceManager.GetString("ShareExpenses", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShilfTag() As String
            Get
                Return ResourceManager.GetString("ShilfTag", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Shipping() As String
            Get
                Return ResourceManager.GetString("Shipping", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShortcutGroup() As String
            Get
                Return ResourceManager.GetString("ShortcutGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShortcutItems() As String
            Get
                Return ResourceManager.GetString("ShortcutItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShortName() As String
            Get
                Return ResourceManager.GetString("ShortName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShortSubCat() As String
            Get
                Return ResourceManager.GetString("ShortSubCat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Show() As String
            Get
                Return ResourceManager.GetString("Show", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Show2() As String
            Get
                Return ResourceManager.GetString("Show2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowAcc() As String
            Get
                Return ResourceManager.GetString("ShowAcc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowAllCustomers() As String
            Get
                Return ResourceManager.GetString("ShowAllCustomers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowAllInvoice() As String
            Get
                Return ResourceManager.GetString("ShowAllInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowAllPaymentsType() As String
            Get
                Return ResourceManager.GetString("ShowAllPaymentsType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowBackup() As String
            Get
                Return ResourceManager.GetString("ShowBackup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowCost() As String
            Get
                Return ResourceManager.GetString("ShowCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowExternalSuppliers() As String
            Get
                Return ResourceManager.GetString("ShowExternalSuppliers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowExtSupp() As String
            Get
                Return ResourceManager.GetString("ShowExtSupp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowInPurchases() As String
            Get
                Return ResourceManager.GetString("ShowInPurchases", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowItemOfGroup() As String
            Get
                Return ResourceManager.GetString("ShowItemOfGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowOrderSecreen() As String
            Get
                Return ResourceManager.GetString("ShowOrderSecreen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowPrice() As String
            Get
                Return ResourceManager.GetString("ShowPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowPrice2ItemCard() As String
            Get
                Return ResourceManager.GetString("ShowPrice2ItemCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowProducts() As String
            Get
                Return ResourceManager.GetString("ShowProducts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowPurchases() As String
            Get
                Return ResourceManager.GetString("ShowPurchases", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowQtyBtn() As String
            Get
                Return ResourceManager.GetString("ShowQtyBtn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowReturnInv() As String
            Get
                Return ResourceManager.GetString("ShowReturnInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowSales() As String
            Get
                Return ResourceManager.GetString("ShowSales", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowScaleItems() As String
            Get
                Return ResourceManager.GetString("ShowScaleItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowSearchFromBarcode() As String
            Get
                Return ResourceManager.GetString("ShowSearchFromBarcode", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
