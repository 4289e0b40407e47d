Namespace My.Resources

    Partial Friend Class TurkishResources

        Friend Shared ReadOnly Property [Print]() As String
            Get
                Return ResourceManager.GetString("Print", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property print4f6() As String
            Get
                Return ResourceManager.GetString("print4f6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintA4() As String
            Get
                Return ResourceManager.GetString("PrintA4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintAll() As String
            Get
                Return ResourceManager.GetString("PrintAll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintAllInv() As String
            Get
                Return ResourceManager.GetString("PrintAllInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintAllItemsByQtyAvalabil() As String
            Get
                Return ResourceManager.GetString("PrintAllItemsByQtyAvalabil", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintAndSave() As String
            Get
                Return ResourceManager.GetString("PrintAndSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintBarcode() As String
            Get
                Return ResourceManager.GetString("PrintBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintBarcode2() As String
            Get
                Return ResourceManager.GetString("PrintBarcode2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintBarcodePrinter() As String
            Get
                Return ResourceManager.GetString("PrintBarcodePrinter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintBarcodeQty() As String
            Get
                Return ResourceManager.GetString("PrintBarcodeQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintBarcodeQtyGenerate() As String
            Get
                Return ResourceManager.GetString("PrintBarcodeQtyGenerate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintByCat() As String
            Get
                Return ResourceManager.GetString("PrintByCat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintCheckOnSave() As String
            Get
                Return ResourceManager.GetString("PrintCheckOnSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintCloseCash() As String
            Get
                Return ResourceManager.GetString("PrintCloseCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintCode() As String
            Get
                Return ResourceManager.GetString("PrintCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintCompany() As String
            Get
                Return ResourceManager.GetString("PrintCompany", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintCopyLanguage() As String
            Get
                Return ResourceManager.GetString("PrintCopyLanguage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintCount() As String
            Get
                Return ResourceManager.GetString("PrintCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintDelivery() As String
            Get
                Return ResourceManager.GetString("PrintDelivery", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintEmp() As String
            Get
                Return ResourceManager.GetString("PrintEmp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Printer() As String
            Get
                Return ResourceManager.GetString("Printer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrinterCheckName() As String
            Get
                Return ResourceManager.GetString("PrinterCheckName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrinterLabel() As String
            Get
                Return ResourceManager.GetString("PrinterLabel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Printershelf() As String
            Get
                Return ResourceManager.GetString("Printershelf", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrinterType() As String
            Get
                Return ResourceManager.GetString("PrinterType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintFirstCloseCashReport() As String
            Get
                Return ResourceManager.GetString("PrintFirstCloseCashReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintGiftVoucher() As String
            Get
                Return ResourceManager.GetString("PrintGiftVoucher", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintingShelf() As String
            Get
                Return ResourceManager.GetString("PrintingShelf", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintInv() As String
            Get
                Return ResourceManager.GetString("PrintInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintInvoice() As String
            Get
                Return ResourceManager.GetString("PrintInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintInvoiceCh() As String
            Get
                Return ResourceManager.GetString("PrintInvoiceCh", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintInvoicenow() As String
            Get
                Return ResourceManager.GetString("PrintInvoicenow", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintInvoiceuppervalue() As String
            Get
                Return ResourceManager.GetString("PrintInvoiceuppervalue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintKitchenOrder() As String
            Get
                Return ResourceManager.GetString("PrintKitchenOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintLabel() As String
            Get
                Return ResourceManager.GetString("PrintLabel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintLastInvoice() As String
            Get
                Return ResourceManager.GetString("PrintLastInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintNote() As String
            Get
                Return ResourceManager.GetString("PrintNote", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintOnA4() As String
            Get
                Return ResourceManager.GetString("PrintOnA4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintOnSave() As String
            Get
                Return ResourceManager.GetString("PrintOnSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintOrder() As String
            Get
                Return ResourceManager.GetString("PrintOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintPhoneNo() As String
            Get
                Return ResourceManager.GetString("PrintPhoneNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintProfoma() As String
            Get
                Return ResourceManager.GetString("PrintProfoma", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintProforma() As String
            Get
                Return ResourceManager.GetString("PrintProforma", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintReceiptVoucher() As String
            Get
                Return ResourceManager.GetString("PrintReceiptVoucher", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintReport() As String
            Get
                Return ResourceManager.GetString("PrintReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintReportForAll() As String
            Get
                Return ResourceManager.GetString("PrintReportForAll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintReportIntegration() As String
            Get
                Return ResourceManager.GetString("PrintReportIntegration", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintReturn() As String
            Get
                Return ResourceManager.GetString("PrintReturn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintRptSales() As String
            Get
                Return ResourceManager.GetString("PrintRptSales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintSave() As String
            Get
                Return ResourceManager.GetString("PrintSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintScheduleEmp() As String
            Get
                Return ResourceManager.GetString("PrintScheduleEmp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintSelectedInvoice() As String
            Get
                Return ResourceManager.GetString("PrintSelectedInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintSelectedInvoice1() As String
            Get
                Return ResourceManager.GetString("PrintSelectedInvoice1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintshelfMood() As String
            Get
                Return ResourceManager.GetString("PrintshelfMood", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintShilfTag() As String
            Get
                Return ResourceManager.GetString("PrintShilfTag", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintToDay() As String
            Get
                Return ResourceManager.GetString("PrintToDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintTotalSalesReport() As String
            Get
                Return ResourceManager.GetString("PrintTotalSalesReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Printwait() As String
            Get
                Return ResourceManager.GetString("Printwait", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintWaitwithclose() As String
            Get
                Return ResourceManager.GetString("PrintWaitwithclose", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProcessDebit() As String
            Get
                Return ResourceManager.GetString("ProcessDebit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Processing() As String
            Get
                Return ResourceManager.GetString("Processing", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProcessNarsh() As String
            Get
                Return ResourceManager.GetString("ProcessNarsh", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProdactAlternative() As String
            Get
                Return ResourceManager.GetString("ProdactAlternative", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProdectName() As String
            Get
                Return ResourceManager.GetString("ProdectName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Product() As String
            Get
                Return ResourceManager.GetString("Product", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProductDesc() As String
            Get
                Return ResourceManager.GetString("ProductDesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProductName() As String
            Get
                Return ResourceManager.GetString("ProductName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProductNameCar() As String
            Get
                Return ResourceManager.GetString("ProductNameCar", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProductOnGift() As String
            Get
                Return ResourceManager.GetString("ProductOnGift", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProductPrice() As String
            Get
                Return ResourceManager.GetString("ProductPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property productPriceinSales() As String
            Get
                Return ResourceManager.GetString("productPriceinSales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProductPriceOffer() As String
            Get
                Return ResourceManager.GetString("ProductPriceOffer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Products() As String
            Get
                Return ResourceManager.GetString("Products", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Profit() As String
            Get
                Return ResourceManager.GetString("Profit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Profit1() As String
            Get
                Return ResourceManager.GetString("Profit1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProgramScreens() As String
            Get
                Return ResourceManager.GetString("ProgramScreens", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProgramSettings() As String
            Get
                Return ResourceManager.GetString("ProgramSettings", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProItemsCount() As String
            Get
                Return ResourceManager.GetString("ProItemsCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Proviance() As String
            Get
                Return ResourceManager.GetString("Proviance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PtoductsDesc() As String
            Get
                Return ResourceManager.GetString("PtoductsDesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Pucchase() As String
            Get
                Return ResourceManager.GetString("Pucchase", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Purchase() As String
            Get
                Return ResourceManager.GetString("Purchase", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Purchase_No() As String
            Get
                Return ResourceManager.GetString("Purchase_No", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchaseNew() As String
            Get
                Return ResourceManager.GetString("PurchaseNew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchaseNo() As String
            Get
                Return ResourceManager.GetString("PurchaseNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchaseReportMaker() As String
            Get
                Return ResourceManager.GetString("PurchaseReportMaker", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchasesAccount() As String
            Get
                Return ResourceManager.GetString("PurchasesAccount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchasesDate() As String
            Get
                Return ResourceManager.GetString("PurchasesDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchasesStore() As String
            Get
                Return ResourceManager.GetString("PurchasesStore", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchaseType() As String
            Get
                Return ResourceManager.GetString("PurchaseType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchaseType1() As String
            Get
                Return ResourceManager.GetString("PurchaseType1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchInv() As String
            Get
                Return ResourceManager.GetString("PurchInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchNo() As String
            Get
                Return ResourceManager.GetString("PurchNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchTrans() As String
            Get
                Return ResourceManager.GetString("PurchTrans", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurDate() As String
            Get
                Return ResourceManager.GetString("PurDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PWAddNewItem() As String
            Get
                Return ResourceManager.GetString("PWAddNewItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PWDAnyDesk() As String
            Get
                Return ResourceManager.GetString("PWDAnyDesk", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PWDBtnSplit() As String
            Get
                Return ResourceManager.GetString("PWDBtnSplit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PwdChangeQty() As String
            Get
                Return ResourceManager.GetString("PwdChangeQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Q1() As String
            Get
                Return ResourceManager.GetString("Q1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Qty() As String
            Get
                Return ResourceManager.GetString("Qty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Qty1() As String
            Get
                Return ResourceManager.GetString("Qty1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Qty3() As String
            Get
                Return ResourceManager.GetString("Qty3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property QtyAvailable() As String
            Get
                Return ResourceManager.GetString("QtyAvailable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property QtyInHold() As String
            Get
                Return ResourceManager.GetString("QtyInHold", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property QtyJomla() As String
            Get
                Return ResourceManager.GetString("QtyJomla", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property QtyJomla2() As String
            Get
                Return ResourceManager.GetString("QtyJomla2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property QtyLessThanZero() As String
            Get
                Return ResourceManager.GetString("QtyLessThanZero", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property QtyPrint() As String
            Get
                Return ResourceManager.GetString("QtyPrint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property QtyRem() As String
            Get
                Return ResourceManager.GetString("QtyRem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property QtySold() As String
            Get
                Return ResourceManager.GetString("QtySold", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property QtyStore() As String
            Get
                Return ResourceManager.GetString("QtyStore", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property QtyWS() As String
            Get
                Return ResourceManager.GetString("QtyWS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Quantity() As String
            Get
                Return ResourceManager.GetString("Quantity", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Quarter() As String
            Get
                Return ResourceManager.GetString("Quarter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property QuickSearch() As String
            Get
                Return ResourceManager.GetString("QuickSearch", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property r() As String
            Get
                Return ResourceManager.GetString("r", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RceiptV() As String
            Get
                Return ResourceManager.GetString("RceiptV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RCodeCloseTable() As String
            Get
                Return ResourceManager.GetString("RCodeCloseTable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RCodeOpenTable() As String
            Get
                Return ResourceManager.GetString("RCodeOpenTable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Reader() As String
            Get
                Return ResourceManager.GetString("Reader", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReaptCardReader() As String
            Get
                Return ResourceManager.GetString("ReaptCardReader", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReceiptDate() As String
            Get
                Return ResourceManager.GetString("ReceiptDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReceiptVouchaers() As String
            Get
                Return ResourceManager.GetString("ReceiptVouchaers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReceiptVoucher() As String
            Get
                Return ResourceManager.GetString("ReceiptVoucher", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReceiptVoucherVal() As String
            Get
                Return ResourceManager.GetString("ReceiptVoucherVal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReceivablesSales() As String
            Get
                Return ResourceManager.GetString("ReceivablesSales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReceivablesSales1() As String
            Get
                Return ResourceManager.GetString("ReceivablesSales1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReceivablesSaless() As String
            Get
                Return ResourceManager.GetString("ReceivablesSaless", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReceivedPart() As String
            Get
                Return ResourceManager.GetString("ReceivedPart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RecepitCash() As String
            Get
                Return ResourceManager.GetString("RecepitCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReceptNotCash() As String
            Get
                Return ResourceManager.GetString("ReceptNotCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RecieptDate() As String
            Get
                Return ResourceManager.GetString("RecieptDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RecieptNo() As String
            Get
                Return ResourceManager.GetString("RecieptNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RecieptsCash() As String
            Get
                Return ResourceManager.GetString("RecieptsCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RecieptUserId() As String
            Get
                Return ResourceManager.GetString("RecieptUserId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RecieptV() As String
            Get
                Return ResourceManager.GetString("RecieptV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RecievedFrom() As String
            Get
                Return ResourceManager.GetString("RecievedFrom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RecommendedSetting() As String
            Get
                Return ResourceManager.GetString("RecommendedSetting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Refresh() As String
            Get
                Return ResourceManager.GetString("Refresh", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RefreshList() As String
            Get
                Return ResourceManager.GetString("RefreshList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Refrsh() As String
            Get
                Return ResourceManager.GetString("Refrsh", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RegDate() As String
            Get
                Return ResourceManager.GetString("RegDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Region() As String
            Get
                Return ResourceManager.GetString("Region", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RegionDelivery() As String
            Get
                Return ResourceManager.GetString("RegionDelivery", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RegionLanguage() As String
            Get
                Return ResourceManager.GetString("RegionLanguage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RegionsIsActive() As String
            Get
                Return ResourceManager.GetString("RegionsIsActive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RegTaxDate() As String
            Get
                Return ResourceManager.GetString("RegTaxDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RelatedItem() As String
            Get
                Return ResourceManager.GetString("RelatedItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RelatedItems() As String
            Get
                Return ResourceManager.GetString("RelatedItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RelatedMaterialOfProduct() As String
            Get
                Return ResourceManager.GetString("RelatedMaterialOfProduct", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RelatedNote() As String
            Get
                Return ResourceManager.GetString("RelatedNote", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Remaining() As String
            Get
                Return ResourceManager.GetString("Remaining", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RemindMe() As String
            Get
                Return ResourceManager.GetString("RemindMe", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RemittanceCode() As String
            Get
                Return ResourceManager.GetString("RemittanceCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RemLevel() As String
            Get
                Return ResourceManager.GetString("RemLevel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RemoveRows() As String
            Get
                Return ResourceManager.GetString("RemoveRows", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RenewCustCard() As String
            Get
                Return ResourceManager.GetString("RenewCustCard", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Rent() As String
            Get
                Return ResourceManager.GetString("Rent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepCategory() As String
            Get
                Return ResourceManager.GetString("RepCategory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepCommitionPer() As String
            Get
                Return ResourceManager.GetString("RepCommitionPer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepCommitionValue() As String
            Get
                Return ResourceManager.GetString("RepCommitionValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepFromDate() As String
            Get
                Return ResourceManager.GetString("RepFromDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepFromHour() As String
            Get
                Return ResourceManager.GetString("RepFromHour", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepItem() As String
            Get
                Return ResourceManager.GetString("RepItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property replaceOldProducts() As String
            Get
                Return ResourceManager.GetString("replaceOldProducts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReplaceP1P2() As String
            Get
                Return ResourceManager.GetString("ReplaceP1P2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReplaceProducts() As String
            Get
                Return ResourceManager.GetString("ReplaceProducts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepOrderType() As String
            Get
                Return ResourceManager.GetString("RepOrderType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportsLanguage() As String
            Get
                Return ResourceManager.GetString("ReportsLanguage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportsType() As String
            Get
                Return ResourceManager.GetString("ReportsType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepPrintAllSuppliers() As String
            Get
                Return ResourceManager.GetString("RepPrintAllSuppliers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RePrint() As String
            Get
                Return ResourceManager.GetString("RePrint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RePrintDays() As String
            Get
                Return ResourceManager.GetString("RePrintDays", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RePrintInv() As String
            Get
                Return ResourceManager.GetString("RePrintInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepSerialNo() As String
            Get
                Return ResourceManager.GetString("RepSerialNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepSupplierName() As String
            Get
                Return ResourceManager.GetString("RepSupplierName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepToDate() As String
            Get
                Return ResourceManager.GetString("RepToDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepToHour() As String
            Get
                Return ResourceManager.GetString("RepToHour", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepTotalInv() As String
            Get
                Return ResourceManager.GetString("RepTotalInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RepTotalSales() As String
            Get
                Return ResourceManager.GetString("RepTotalSales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequestID() As String
            Get
                Return ResourceManager.GetString("RequestID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequestReport() As String
            Get
                Return ResourceManager.GetString("RequestReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequireCVV2() As String
            Get
                Return ResourceManager.GetString("RequireCVV2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequireCVVNarsh() As String
            Get
                Return ResourceManager.GetString("RequireCVVNarsh", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Required() As String
            Get
                Return ResourceManager.GetString("Required", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ResivedDone() As String
            Get
                Return ResourceManager.GetString("ResivedDone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ResponsiblePoint() As String
            Get
                Return ResourceManager.GetString("ResponsiblePoint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property restore() As String
            Get
                Return ResourceManager.GetString("restore", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Resturant() As String
            Get
                Return ResourceManager.GetString("Resturant", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RetInv() As String
            Get
                Return ResourceManager.GetString("RetInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RetInvoiceNumber() As String
            Get
                Return ResourceManager.GetString("RetInvoiceNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Retry() As String
            Get
                Return ResourceManager.GetString("Retry", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RetS() As String
            Get
                Return ResourceManager.GetString("RetS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RetSellDate() As String
            Get
                Return ResourceManager.GetString("RetSellDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RetSellTime() As String
            Get
                Return ResourceManager.GetString("RetSellTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RetTotal() As String
            Get
                Return ResourceManager.GetString("RetTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnCash() As String
            Get
                Return ResourceManager.GetString("ReturnCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnDate() As String
            Get
                Return ResourceManager.GetString("ReturnDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnDelivary() As String
            Get
                Return ResourceManager.GetString("ReturnDelivary", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnFromDate() As String
            Get
                Return ResourceManager.GetString("ReturnFromDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnFromInvoice() As String
            Get
                Return ResourceManager.GetString("ReturnFromInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnInLocalMoney() As String
            Get
                Return ResourceManager.GetString("ReturnInLocalMoney", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnInv() As String
            Get
                Return ResourceManager.GetString("ReturnInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnInvoiceByCasheir() As String
            Get
                Return ResourceManager.GetString("ReturnInvoiceByCasheir", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnInvTax() As String
            Get
                Return ResourceManager.GetString("ReturnInvTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnItems() As String
            Get
                Return ResourceManager.GetString("ReturnItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnPoints() As String
            Get
                Return ResourceManager.GetString("ReturnPoints", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnProduct() As String
            Get
                Return ResourceManager.GetString("ReturnProduct", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnPurchasesAccount() As String
            Get
                Return ResourceManager.GetString("ReturnPurchasesAccount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Returns() As String
            Get
                Return ResourceManager.GetString("Returns", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnSalesAccount() As String
            Get
                Return ResourceManager.GetString("ReturnSalesAccount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnsProduct() As String
            Get
                Return ResourceManager.GetString("ReturnsProduct", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnsPurchaseNew() As String
            Get
                Return ResourceManager.GetString("ReturnsPurchaseNew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnTime() As String
            Get
                Return ResourceManager.GetString("ReturnTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnValidity() As String
            Get
                Return ResourceManager.GetString("ReturnValidity", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnValue() As String
            Get
                Return ResourceManager.GetString("ReturnValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReUserPass() As String
            Get
                Return ResourceManager.GetString("ReUserPass", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReviewCostsBySup() As String
            Get
                Return ResourceManager.GetString("ReviewCostsBySup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RImagePath() As String
            Get
                Return ResourceManager.GetString("RImagePath", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RIsConnectedToPort() As String
            Get
                Return ResourceManager.GetString("RIsConnectedToPort", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RIsPerHour() As String
            Get
                Return ResourceManager.GetString("RIsPerHour", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Rm() As String
            Get
                Return ResourceManager.GetString("Rm", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RName() As String
            Get
                Return ResourceManager.GetString("RName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RoomID() As String
            Get
                Return ResourceManager.GetString("RoomID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RoutingID() As String
            Get
                Return ResourceManager.GetString("RoutingID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RptEtlafAndParts() As String
            Get
                Return ResourceManager.GetString("RptEtlafAndParts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RptReceiptVoucher() As String
            Get
                Return ResourceManager.GetString("RptReceiptVoucher", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RptSalesForSuppliers() As String
            Get
                Return ResourceManager.GetString("RptSalesForSuppliers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RRoomID() As String
            Get
                Return ResourceManager.GetString("RRoomID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RTableBarcode() As String
            Get
                Return ResourceManager.GetString("RTableBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RTableNumber() As String
            Get
                Return ResourceManager.GetString("RTableNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Rumber() As String
            Get
                Return ResourceManager.GetString("Rumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RunCompare() As String
            Get
                Return ResourceManager.GetString("RunCompare", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RunItemBalance() As String
            Get
                Return ResourceManager.GetString("RunItemBalance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RunRpt() As String
            Get
                Return ResourceManager.GetString("RunRpt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property s() As String
            Get
                Return ResourceManager.GetString("s", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property sa() As String
            Get
                Return ResourceManager.GetString("sa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Sale() As String
            Get
                Return ResourceManager.GetString("Sale", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaleInv() As String
            Get
                Return ResourceManager.GetString("SaleInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SalePrice() As String
            Get
                Return ResourceManager.GetString("SalePrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaleProduct() As String
            Get
                Return ResourceManager.GetString("SaleProduct", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SalesAccordingDate() As String
            Get
                Return ResourceManager.GetString("SalesAccordingDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SalesAccordingDay() As String
            Get
                Return ResourceManager.GetString("SalesAccordingDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SalesAccount() As String
            Get
                Return ResourceManager.GetString("SalesAccount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SalesAccounting() As String
            Get
                Return ResourceManager.GetString("SalesAccounting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SalesByDate() As String
            Get
                Return ResourceManager.GetString("SalesByDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SalesByDay() As String
            Get
                Return ResourceManager.GetString("SalesByDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SalesCard() As String
            Get
                Return ResourceManager.GetString("SalesCard", resourceCulture)
            End Get
        End Property

    End Class
End Namespace
