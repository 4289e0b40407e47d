Namespace My.Resources

    Partial Friend Module UkrainianResources

        Friend ReadOnly Property PassOpenCash() As String
            Get
                Return ResourceManager.GetString("PassOpenCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PassReturnItem() As String
            Get
                Return ResourceManager.GetString("PassReturnItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PassSample() As String
            Get
                Return ResourceManager.GetString("PassSample", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Password() As String
            Get
                Return ResourceManager.GetString("Password", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PasswordsShow() As String
            Get
                Return ResourceManager.GetString("PasswordsShow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PaswordRequired() As String
            Get
                Return ResourceManager.GetString("PaswordRequired", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PathTransfer() As String
            Get
                Return ResourceManager.GetString("PathTransfer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PayBack() As String
            Get
                Return ResourceManager.GetString("PayBack", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PaybackPermiums() As String
            Get
                Return ResourceManager.GetString("PaybackPermiums", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PayByDearOrDears() As String
            Get
                Return ResourceManager.GetString("PayByDearOrDears", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PayDate() As String
            Get
                Return ResourceManager.GetString("PayDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Payed() As String
            Get
                Return ResourceManager.GetString("Payed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PayedCurrency() As String
            Get
                Return ResourceManager.GetString("PayedCurrency", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Payment() As String
            Get
                Return ResourceManager.GetString("Payment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PaymentDate() As String
            Get
                Return ResourceManager.GetString("PaymentDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PaymentType() As String
            Get
                Return ResourceManager.GetString("PaymentType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PaymentValue() As String
            Get
                Return ResourceManager.GetString("PaymentValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PaymentVoucher() As String
            Get
                Return ResourceManager.GetString("PaymentVoucher", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PaymentWay() As String
            Get
                Return ResourceManager.GetString("PaymentWay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PayMeyhod() As String
            Get
                Return ResourceManager.GetString("PayMeyhod", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PayPal() As String
            Get
                Return ResourceManager.GetString("PayPal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PayPoint() As String
            Get
                Return ResourceManager.GetString("PayPoint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PayTime() As String
            Get
                Return ResourceManager.GetString("PayTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PayType() As String
            Get
                Return ResourceManager.GetString("PayType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PayValue() As String
            Get
                Return ResourceManager.GetString("PayValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PayVouchID() As String
            Get
                Return ResourceManager.GetString("PayVouchID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PBarcode() As String
            Get
                Return ResourceManager.GetString("PBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PCost() As String
            Get
                Return ResourceManager.GetString("PCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PCurrentQnty() As String
            Get
                Return ResourceManager.GetString("PCurrentQnty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Per() As String
            Get
                Return ResourceManager.GetString("Per", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Per2() As String
            Get
                Return ResourceManager.GetString("Per2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Per3() As String
            Get
                Return ResourceManager.GetString("Per3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PercentageMark() As String
            Get
                Return ResourceManager.GetString("PercentageMark", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PercentService() As String
            Get
                Return ResourceManager.GetString("PercentService", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PerDay() As String
            Get
                Return ResourceManager.GetString("PerDay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Perday1() As String
            Get
                Return ResourceManager.GetString("Perday1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PerformaInvoiceDirectPrintCopies() As String
            Get
                Return ResourceManager.GetString("PerformaInvoiceDirectPrintCopies", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PerformaInvType() As String
            Get
                Return ResourceManager.GetString("PerformaInvType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonInfo() As String
            Get
                Return ResourceManager.GetString("PersonInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonName() As String
            Get
                Return ResourceManager.GetString("PersonName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PGiftValue() As String
            Get
                Return ResourceManager.GetString("PGiftValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PharmacyPercent() As String
            Get
                Return ResourceManager.GetString("PharmacyPercent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Phone() As String
            Get
                Return ResourceManager.GetString("Phone", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Phone1() As String
            Get
                Return ResourceManager.GetString("Phone1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Phone2() As String
            Get
                Return ResourceManager.GetString("Phone2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PhoneNo() As String
            Get
                Return ResourceManager.GetString("PhoneNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PhoneNumber() As String
            Get
                Return ResourceManager.GetString("PhoneNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PID() As String
            Get
                Return ResourceManager.GetString("PID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PintOnSavePaymentVoucher() As String
            Get
                Return ResourceManager.GetString("PintOnSavePaymentVoucher", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PleaseEnter() As String
            Get
                Return ResourceManager.GetString("PleaseEnter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PleaseWait() As String
            Get
                Return ResourceManager.GetString("PleaseWait", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PlzWait() As String
            Get
                Return ResourceManager.GetString("PlzWait", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PName() As String
            Get
                Return ResourceManager.GetString("PName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Point() As String
            Get
                Return ResourceManager.GetString("Point", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointBalance() As String
            Get
                Return ResourceManager.GetString("PointBalance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointCard() As String
            Get
                Return ResourceManager.GetString("PointCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointCardAsVisaNumber() As String
            Get
                Return ResourceManager.GetString("PointCardAsVisaNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointCount() As String
            Get
                Return ResourceManager.GetString("PointCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointCount1() As String
            Get
                Return ResourceManager.GetString("PointCount1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointID() As String
            Get
                Return ResourceManager.GetString("PointID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointName() As String
            Get
                Return ResourceManager.GetString("PointName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointName2() As String
            Get
                Return ResourceManager.GetString("PointName2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointNameWS() As String
            Get
                Return ResourceManager.GetString("PointNameWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointNo() As String
            Get
                Return ResourceManager.GetString("PointNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointNumber() As String
            Get
                Return ResourceManager.GetString("PointNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointofSale() As String
            Get
                Return ResourceManager.GetString("PointofSale", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property points() As String
            Get
                Return ResourceManager.GetString("points", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointsCountRecived() As String
            Get
                Return ResourceManager.GetString("PointsCountRecived", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointValue() As String
            Get
                Return ResourceManager.GetString("PointValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PointValue1() As String
            Get
                Return ResourceManager.GetString("PointValue1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Position() As String
            Get
                Return ResourceManager.GetString("Position", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PosNo() As String
            Get
                Return ResourceManager.GetString("PosNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property POSSolution() As String
            Get
                Return ResourceManager.GetString("POSSolution", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property pPoints() As String
            Get
                Return ResourceManager.GetString("pPoints", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PPrintBarcode() As String
            Get
                Return ResourceManager.GetString("PPrintBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PremDate() As String
            Get
                Return ResourceManager.GetString("PremDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PremiumCount() As String
            Get
                Return ResourceManager.GetString("PremiumCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PremiumDetails() As String
            Get
                Return ResourceManager.GetString("PremiumDetails", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PremiumInfo() As String
            Get
                Return ResourceManager.GetString("PremiumInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PremiumReceiptTotal() As String
            Get
                Return ResourceManager.GetString("PremiumReceiptTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Premiums() As String
            Get
                Return ResourceManager.GetString("Premiums", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PremiumSalesTotal() As String
            Get
                Return ResourceManager.GetString("PremiumSalesTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PremiumsRep() As String
            Get
                Return ResourceManager.GetString("PremiumsRep", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PremiumValue() As String
            Get
                Return ResourceManager.GetString("PremiumValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Premuims() As String
            Get
                Return ResourceManager.GetString("Premuims", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PremuimsTotal() As String
            Get
                Return ResourceManager.GetString("PremuimsTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PremVoucherNo() As String
            Get
                Return ResourceManager.GetString("PremVoucherNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Prev() As String
            Get
                Return ResourceManager.GetString("Prev", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrevCost() As String
            Get
                Return ResourceManager.GetString("PrevCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Price() As String
            Get
                Return ResourceManager.GetString("Price", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Price1() As String
            Get
                Return ResourceManager.GetString("Price1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Price2() As String
            Get
                Return ResourceManager.GetString("Price2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Price2vvvv() As String
            Get
                Return ResourceManager.GetString("Price2vvvv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Price3() As String
            Get
                Return ResourceManager.GetString("Price3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceBeforeTax() As String
            Get
                Return ResourceManager.GetString("PriceBeforeTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceBigUnit() As String
            Get
                Return ResourceManager.GetString("PriceBigUnit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceChecker() As String
            Get
                Return ResourceManager.GetString("PriceChecker", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceOffer() As String
            Get
                Return ResourceManager.GetString("PriceOffer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceOffer1() As String
            Get
                Return ResourceManager.GetString("PriceOffer1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceOfSaleUnit() As String
            Get
                Return ResourceManager.GetString("PriceOfSaleUnit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceOnGift() As String
            Get
                Return ResourceManager.GetString("PriceOnGift", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceOrderType() As String
            Get
                Return ResourceManager.GetString("PriceOrderType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceProductOffer() As String
            Get
                Return ResourceManager.GetString("PriceProductOffer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceSale() As String
            Get
                Return ResourceManager.GetString("PriceSale", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceSale1() As String
            Get
                Return ResourceManager.GetString("PriceSale1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceSale2() As String
            Get
                Return ResourceManager.GetString("PriceSale2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceSaleJomla() As String
            Get
                Return ResourceManager.GetString("PriceSaleJomla", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceSize() As String
            Get
                Return ResourceManager.GetString("PriceSize", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceType() As String
            Get
                Return ResourceManager.GetString("PriceType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PriceWhole() As String
            Get
                Return ResourceManager.GetString("PriceWhole", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Print() As String
            Get
                Return ResourceManager.GetString("Print", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property print4f6() As String
            Get
                Return ResourceManager.GetString("print4f6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintA4() As String
            Get
                Return ResourceManager.GetString("PrintA4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintAll() As String
            Get
                Return ResourceManager.GetString("PrintAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintAllInv() As String
            Get
                Return ResourceManager.GetString("PrintAllInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintAllItemsByQtyAvalabil() As String
            Get
                Return ResourceManager.GetString("PrintAllItemsByQtyAvalabil", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintAndSave() As String
            Get
                Return ResourceManager.GetString("PrintAndSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintBarcode() As String
            Get
                Return ResourceManager.GetString("PrintBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintBarcode2() As String
            Get
                Return ResourceManager.GetString("PrintBarcode2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintBarcodePrinter() As String
            Get
                Return ResourceManager.GetString("PrintBarcodePrinter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintBarcodeQty() As String
            Get
                Return ResourceManager.GetString("PrintBarcodeQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintBarcodeQtyGenerate() As String
            Get
                Return ResourceManager.GetString("PrintBarcodeQtyGenerate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintByCat() As String
            Get
                Return ResourceManager.GetString("PrintByCat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintCheckOnSave() As String
            Get
                Return ResourceManager.GetString("PrintCheckOnSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintCloseCash() As String
            Get
                Return ResourceManager.GetString("PrintCloseCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintCode() As String
            Get
                Return ResourceManager.GetString("PrintCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintCompany() As String
            Get
                Return ResourceManager.GetString("PrintCompany", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintCopyLanguage() As String
            Get
                Return ResourceManager.GetString("PrintCopyLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintCount() As String
            Get
                Return ResourceManager.GetString("PrintCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintDelivery() As String
            Get
                Return ResourceManager.GetString("PrintDelivery", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintEmp() As String
            Get
                Return ResourceManager.GetString("PrintEmp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Printer() As String
            Get
                Return ResourceManager.GetString("Printer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrinterCheckName() As String
            Get
                Return ResourceManager.GetString("PrinterCheckName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrinterLabel() As String
            Get
                Return ResourceManager.GetString("PrinterLabel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Printershelf() As String
            Get
                Return ResourceManager.GetString("Printershelf", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrinterType() As String
            Get
                Return ResourceManager.GetString("PrinterType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintGiftVoucher() As String
            Get
                Return ResourceManager.GetString("PrintGiftVoucher", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintInv() As String
            Get
                Return ResourceManager.GetString("PrintInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintInvoice() As String
            Get
                Return ResourceManager.GetString("PrintInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintInvoiceCh() As String
            Get
                Return ResourceManager.GetString("PrintInvoiceCh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintInvoicenow() As String
            Get
                Return ResourceManager.GetString("PrintInvoicenow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintInvoiceuppervalue() As String
            Get
                Return ResourceManager.GetString("PrintInvoiceuppervalue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintKitchenOrder() As String
            Get
                Return ResourceManager.GetString("PrintKitchenOrder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintLabel() As String
            Get
                Return ResourceManager.GetString("PrintLabel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintLastInvoice() As String
            Get
                Return ResourceManager.GetString("PrintLastInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintNote() As String
            Get
                Return ResourceManager.GetString("PrintNote", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintOnA4() As String
            Get
                Return ResourceManager.GetString("PrintOnA4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintOnSave() As String
            Get
                Return ResourceManager.GetString("PrintOnSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintOrder() As String
            Get
                Return ResourceManager.GetString("PrintOrder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintPhoneNo() As String
            Get
                Return ResourceManager.GetString("PrintPhoneNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintProfoma() As String
            Get
                Return ResourceManager.GetString("PrintProfoma", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintProforma() As String
            Get
                Return ResourceManager.GetString("PrintProforma", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintReceiptVoucher() As String
            Get
                Return ResourceManager.GetString("PrintReceiptVoucher", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintReport() As String
            Get
                Return ResourceManager.GetString("PrintReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintReportForAll() As String
            Get
                Return ResourceManager.GetString("PrintReportForAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintReportIntegration() As String
            Get
                Return ResourceManager.GetString("PrintReportIntegration", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintReturn() As String
            Get
                Return ResourceManager.GetString("PrintReturn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintRptSales() As String
            Get
                Return ResourceManager.GetString("PrintRptSales", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintSave() As String
            Get
                Return ResourceManager.GetString("PrintSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintScheduleEmp() As String
            Get
                Return ResourceManager.GetString("PrintScheduleEmp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintSelectedInvoice() As String
            Get
                Return ResourceManager.GetString("PrintSelectedInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintSelectedInvoice1() As String
            Get
                Return ResourceManager.GetString("PrintSelectedInvoice1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintshelfMood() As String
            Get
                Return ResourceManager.GetString("PrintshelfMood", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintToDay() As String
            Get
                Return ResourceManager.GetString("PrintToDay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintTotalSalesReport() As String
            Get
                Return ResourceManager.GetString("PrintTotalSalesReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Printwait() As String
            Get
                Return ResourceManager.GetString("Printwait", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrintWaitwithclose() As String
            Get
                Return ResourceManager.GetString("PrintWaitwithclose", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProdactAlternative() As String
            Get
                Return ResourceManager.GetString("ProdactAlternative", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProdectName() As String
            Get
                Return ResourceManager.GetString("ProdectName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Product() As String
            Get
                Return ResourceManager.GetString("Product", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProductDesc() As String
            Get
                Return ResourceManager.GetString("ProductDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProductName() As String
            Get
                Return ResourceManager.GetString("ProductName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProductOnGift() As String
            Get
                Return ResourceManager.GetString("ProductOnGift", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProductPrice() As String
            Get
                Return ResourceManager.GetString("ProductPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property productPriceinSales() As String
            Get
                Return ResourceManager.GetString("productPriceinSales", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProductPriceOffer() As String
            Get
                Return ResourceManager.GetString("ProductPriceOffer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Products() As String
            Get
                Return ResourceManager.GetString("Products", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Profit() As String
            Get
                Return ResourceManager.GetString("Profit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Profit1() As String
            Get
                Return ResourceManager.GetString("Profit1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProgramScreens() As String
            Get
                Return ResourceManager.GetString("ProgramScreens", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProgramSettings() As String
            Get
                Return ResourceManager.GetString("ProgramSettings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ProItemsCount() As String
            Get
                Return ResourceManager.GetString("ProItemsCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PtoductsDesc() As String
            Get
                Return ResourceManager.GetString("PtoductsDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Purchase() As String
            Get
                Return ResourceManager.GetString("Purchase", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Purchase_No() As String
            Get
                Return ResourceManager.GetString("Purchase_No", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PurchaseNo() As String
            Get
                Return ResourceManager.GetString("PurchaseNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PurchaseReportMaker() As String
            Get
                Return ResourceManager.GetString("PurchaseReportMaker", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PurchasesAccount() As String
            Get
                Return ResourceManager.GetString("PurchasesAccount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PurchasesDate() As String
            Get
                Return ResourceManager.GetString("PurchasesDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PurchasesStore() As String
            Get
                Return ResourceManager.GetString("PurchasesStore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PurchaseType() As String
            Get
                Return ResourceManager.GetString("PurchaseType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PurchInv() As String
            Get
                Return ResourceManager.GetString("PurchInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PurchNo() As String
            Get
                Return ResourceManager.GetString("PurchNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PurDate() As String
            Get
                Return ResourceManager.GetString("PurDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PWAddNewItem() As String
            Get
                Return ResourceManager.GetString("PWAddNewItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PWDAnyDesk() As String
            Get
                Return ResourceManager.GetString("PWDAnyDesk", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PwdChangeQty() As String
            Get
                Return ResourceManager.GetString("PwdChangeQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Qty() As String
            Get
                Return ResourceManager.GetString("Qty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Qty1() As String
            Get
                Return ResourceManager.GetString("Qty1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Qty3() As String
            Get
                Return ResourceManager.GetString("Qty3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property QtyAvailable() As String
            Get
                Return ResourceManager.GetString("QtyAvailable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property QtyInHold() As String
            Get
                Return ResourceManager.GetString("QtyInHold", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property QtyJomla() As String
            Get
                Return ResourceManager.GetString("QtyJomla", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property QtyJomla2() As String
            Get
                Return ResourceManager.GetString("QtyJomla2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property QtyLessThanZero() As String
            Get
                Return ResourceManager.GetString("QtyLessThanZero", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property QtyPrint() As String
            Get
                Return ResourceManager.GetString("QtyPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property QtyRem() As String
            Get
                Return ResourceManager.GetString("QtyRem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property QtySold() As String
            Get
                Return ResourceManager.GetString("QtySold", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property QtyStore() As String
            Get
                Return ResourceManager.GetString("QtyStore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property QtyWS() As String
            Get
                Return ResourceManager.GetString("QtyWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Quantity() As String
            Get
                Return ResourceManager.GetString("Quantity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Quarter() As String
            Get
                Return ResourceManager.GetString("Quarter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property QuickSearch() As String
            Get
                Return ResourceManager.GetString("QuickSearch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RCodeCloseTable() As String
            Get
                Return ResourceManager.GetString("RCodeCloseTable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RCodeOpenTable() As String
            Get
                Return ResourceManager.GetString("RCodeOpenTable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReaptCardReader() As String
            Get
                Return ResourceManager.GetString("ReaptCardReader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReceiptDate() As String
            Get
                Return ResourceManager.GetString("ReceiptDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReceiptVouchaers() As String
            Get
                Return ResourceManager.GetString("ReceiptVouchaers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReceiptVoucher() As String
            Get
                Return ResourceManager.GetString("ReceiptVoucher", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReceiptVoucherVal() As String
            Get
                Return ResourceManager.GetString("ReceiptVoucherVal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReceivablesSales() As String
            Get
                Return ResourceManager.GetString("ReceivablesSales", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReceivablesSales1() As String
            Get
                Return ResourceManager.GetString("ReceivablesSales1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReceivablesSaless() As String
            Get
                Return ResourceManager.GetString("ReceivablesSaless", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReceivedPart() As String
            Get
                Return ResourceManager.GetString("ReceivedPart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RecepitCash() As String
            Get
                Return ResourceManager.GetString("RecepitCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReceptNotCash() As String
            Get
                Return ResourceManager.GetString("ReceptNotCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RecieptDate() As String
            Get
                Return ResourceManager.GetString("RecieptDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RecieptNo() As String
            Get
                Return ResourceManager.GetString("RecieptNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RecieptsCash() As String
            Get
                Return ResourceManager.GetString("RecieptsCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RecieptUserId() As String
            Get
                Return ResourceManager.GetString("RecieptUserId", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RecieptV() As String
            Get
                Return ResourceManager.GetString("RecieptV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RecievedFrom() As String
            Get
                Return ResourceManager.GetString("RecievedFrom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RecommendedSetting() As String
            Get
                Return ResourceManager.GetString("RecommendedSetting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Refresh() As String
            Get
                Return ResourceManager.GetString("Refresh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RefreshList() As String
            Get
                Return ResourceManager.GetString("RefreshList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Refrsh() As String
            Get
                Return ResourceManager.GetString("Refrsh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RegDate() As String
            Get
                Return ResourceManager.GetString("RegDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Region() As String
            Get
                Return ResourceManager.GetString("Region", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RegionDelivery() As String
            Get
                Return ResourceManager.GetString("RegionDelivery", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RegionLanguage() As String
            Get
                Return ResourceManager.GetString("RegionLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RegionsIsActive() As String
            Get
                Return ResourceManager.GetString("RegionsIsActive", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RegTaxDate() As String
            Get
                Return ResourceManager.GetString("RegTaxDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RelatedItem() As String
            Get
                Return ResourceManager.GetString("RelatedItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RelatedItems() As String
            Get
                Return ResourceManager.GetString("RelatedItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RelatedMaterialOfProduct() As String
            Get
                Return ResourceManager.GetString("RelatedMaterialOfProduct", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RelatedNote() As String
            Get
                Return ResourceManager.GetString("RelatedNote", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RemittanceCode() As String
            Get
                Return ResourceManager.GetString("RemittanceCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RemLevel() As String
            Get
                Return ResourceManager.GetString("RemLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RemoveRows() As String
            Get
                Return ResourceManager.GetString("RemoveRows", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RenewCustCard() As String
            Get
                Return ResourceManager.GetString("RenewCustCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Rent() As String
            Get
                Return ResourceManager.GetString("Rent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepCategory() As String
            Get
                Return ResourceManager.GetString("RepCategory", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RepCommitionPer() As String
            Get
                Return ResourceManager.GetString("RepCommitionPer", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
