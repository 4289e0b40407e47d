Namespace My.Resources

    Partial Friend Class TurkishResources

        Friend Shared ReadOnly Property SubItemPrice() As String
            Get
                Return ResourceManager.GetString("SubItemPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SubOperator() As String
            Get
                Return ResourceManager.GetString("SubOperator", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SubTotal() As String
            Get
                Return ResourceManager.GetString("SubTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property sum() As String
            Get
                Return ResourceManager.GetString("sum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SumInvoice() As String
            Get
                Return ResourceManager.GetString("SumInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Sunday() As String
            Get
                Return ResourceManager.GetString("Sunday", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuperMarket() As String
            Get
                Return ResourceManager.GetString("SuperMarket", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SupFax() As String
            Get
                Return ResourceManager.GetString("SupFax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SupInfo() As String
            Get
                Return ResourceManager.GetString("SupInfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SupInvNo() As String
            Get
                Return ResourceManager.GetString("SupInvNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SupName() As String
            Get
                Return ResourceManager.GetString("SupName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SupNo() As String
            Get
                Return ResourceManager.GetString("SupNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppBarcode() As String
            Get
                Return ResourceManager.GetString("SuppBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppFromDate() As String
            Get
                Return ResourceManager.GetString("SuppFromDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppInvNo() As String
            Get
                Return ResourceManager.GetString("SuppInvNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppItemDesc() As String
            Get
                Return ResourceManager.GetString("SuppItemDesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppLastCost() As String
            Get
                Return ResourceManager.GetString("SuppLastCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Supplier() As String
            Get
                Return ResourceManager.GetString("Supplier", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Supplier1() As String
            Get
                Return ResourceManager.GetString("Supplier1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SupplierCost() As String
            Get
                Return ResourceManager.GetString("SupplierCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SupplierInfo() As String
            Get
                Return ResourceManager.GetString("SupplierInfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property supplierName() As String
            Get
                Return ResourceManager.GetString("supplierName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SupplierNo() As String
            Get
                Return ResourceManager.GetString("SupplierNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Suppliers2() As String
            Get
                Return ResourceManager.GetString("Suppliers2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppliersCost() As String
            Get
                Return ResourceManager.GetString("SuppliersCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppLowerCost() As String
            Get
                Return ResourceManager.GetString("SuppLowerCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppName() As String
            Get
                Return ResourceManager.GetString("SuppName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SupportTok() As String
            Get
                Return ResourceManager.GetString("SupportTok", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppQty() As String
            Get
                Return ResourceManager.GetString("SuppQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppStore() As String
            Get
                Return ResourceManager.GetString("SuppStore", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppToDate() As String
            Get
                Return ResourceManager.GetString("SuppToDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppTotalPrice() As String
            Get
                Return ResourceManager.GetString("SuppTotalPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SuppUpperCost() As String
            Get
                Return ResourceManager.GetString("SuppUpperCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SupUnderTax() As String
            Get
                Return ResourceManager.GetString("SupUnderTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Swipe() As String
            Get
                Return ResourceManager.GetString("Swipe", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SyriaCust() As String
            Get
                Return ResourceManager.GetString("SyriaCust", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property System() As String
            Get
                Return ResourceManager.GetString("System", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SystemType() As String
            Get
                Return ResourceManager.GetString("SystemType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property t() As String
            Get
                Return ResourceManager.GetString("t", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TabAccountIntegration() As String
            Get
                Return ResourceManager.GetString("TabAccountIntegration", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TabActivePoints() As String
            Get
                Return ResourceManager.GetString("TabActivePoints", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TabBackup() As String
            Get
                Return ResourceManager.GetString("TabBackup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TabCards() As String
            Get
                Return ResourceManager.GetString("TabCards", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TabColors() As String
            Get
                Return ResourceManager.GetString("TabColors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TabCurrency() As String
            Get
                Return ResourceManager.GetString("TabCurrency", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TabelsInfo() As String
            Get
                Return ResourceManager.GetString("TabelsInfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TabImage() As String
            Get
                Return ResourceManager.GetString("TabImage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TabInventories() As String
            Get
                Return ResourceManager.GetString("TabInventories", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Table() As String
            Get
                Return ResourceManager.GetString("Table", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TableBarcode() As String
            Get
                Return ResourceManager.GetString("TableBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TableBarcodeGroup() As String
            Get
                Return ResourceManager.GetString("TableBarcodeGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TableImage() As String
            Get
                Return ResourceManager.GetString("TableImage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TableImg() As String
            Get
                Return ResourceManager.GetString("TableImg", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TableName() As String
            Get
                Return ResourceManager.GetString("TableName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TableNameGroup() As String
            Get
                Return ResourceManager.GetString("TableNameGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TableNameTrans() As String
            Get
                Return ResourceManager.GetString("TableNameTrans", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TableNo() As String
            Get
                Return ResourceManager.GetString("TableNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TableNumber() As String
            Get
                Return ResourceManager.GetString("TableNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Tablestart() As String
            Get
                Return ResourceManager.GetString("Tablestart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TabletPoint() As String
            Get
                Return ResourceManager.GetString("TabletPoint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TabMaintenance() As String
            Get
                Return ResourceManager.GetString("TabMaintenance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TabPoint() As String
            Get
                Return ResourceManager.GetString("TabPoint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TADesc() As String
            Get
                Return ResourceManager.GetString("TADesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Takeaway() As String
            Get
                Return ResourceManager.GetString("Takeaway", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Tax() As String
            Get
                Return ResourceManager.GetString("Tax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxAccount() As String
            Get
                Return ResourceManager.GetString("TaxAccount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxExP() As String
            Get
                Return ResourceManager.GetString("TaxExP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxFormat() As String
            Get
                Return ResourceManager.GetString("TaxFormat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxFree() As String
            Get
                Return ResourceManager.GetString("TaxFree", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxFreeNo() As String
            Get
                Return ResourceManager.GetString("TaxFreeNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxID() As String
            Get
                Return ResourceManager.GetString("TaxID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxInfo() As String
            Get
                Return ResourceManager.GetString("TaxInfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxNo() As String
            Get
                Return ResourceManager.GetString("TaxNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxNoSup() As String
            Get
                Return ResourceManager.GetString("TaxNoSup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxNumber() As String
            Get
                Return ResourceManager.GetString("TaxNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property taxOld() As String
            Get
                Return ResourceManager.GetString("taxOld", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxPer() As String
            Get
                Return ResourceManager.GetString("TaxPer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxPerc() As String
            Get
                Return ResourceManager.GetString("TaxPerc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxPerGeneral() As String
            Get
                Return ResourceManager.GetString("TaxPerGeneral", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxPerWS() As String
            Get
                Return ResourceManager.GetString("TaxPerWS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property taxPurchase() As String
            Get
                Return ResourceManager.GetString("taxPurchase", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxRepByInv() As String
            Get
                Return ResourceManager.GetString("TaxRepByInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxReport() As String
            Get
                Return ResourceManager.GetString("TaxReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property taxsale() As String
            Get
                Return ResourceManager.GetString("taxsale", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxSign() As String
            Get
                Return ResourceManager.GetString("TaxSign", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxTotal() As String
            Get
                Return ResourceManager.GetString("TaxTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxValue() As String
            Get
                Return ResourceManager.GetString("TaxValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TaxValues() As String
            Get
                Return ResourceManager.GetString("TaxValues", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TblBackgrondColor() As String
            Get
                Return ResourceManager.GetString("TblBackgrondColor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tCount() As String
            Get
                Return ResourceManager.GetString("tCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TeamViewer() As String
            Get
                Return ResourceManager.GetString("TeamViewer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Tel() As String
            Get
                Return ResourceManager.GetString("Tel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TelephonNo() As String
            Get
                Return ResourceManager.GetString("TelephonNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property temColor2() As String
            Get
                Return ResourceManager.GetString("temColor2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TerminalNumber() As String
            Get
                Return ResourceManager.GetString("TerminalNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TextColor() As String
            Get
                Return ResourceManager.GetString("TextColor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TextColor7() As String
            Get
                Return ResourceManager.GetString("TextColor7", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property thal() As String
            Get
                Return ResourceManager.GetString("thal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property thankYou() As String
            Get
                Return ResourceManager.GetString("thankYou", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ThatAbout() As String
            Get
                Return ResourceManager.GetString("ThatAbout", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Three() As String
            Get
                Return ResourceManager.GetString("Three", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Thursday() As String
            Get
                Return ResourceManager.GetString("Thursday", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Time() As String
            Get
                Return ResourceManager.GetString("Time", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Time1() As String
            Get
                Return ResourceManager.GetString("Time1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TimeIn() As String
            Get
                Return ResourceManager.GetString("TimeIn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TimeOut() As String
            Get
                Return ResourceManager.GetString("TimeOut", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TimeoutSeconds() As String
            Get
                Return ResourceManager.GetString("TimeoutSeconds", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TimePickerOrder() As String
            Get
                Return ResourceManager.GetString("TimePickerOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TimeRecieptOrder() As String
            Get
                Return ResourceManager.GetString("TimeRecieptOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TmaEn() As String
            Get
                Return ResourceManager.GetString("TmaEn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property To1() As String
            Get
                Return ResourceManager.GetString("To1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToDate() As String
            Get
                Return ResourceManager.GetString("ToDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToDate1() As String
            Get
                Return ResourceManager.GetString("ToDate1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToDate2() As String
            Get
                Return ResourceManager.GetString("ToDate2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToDate3() As String
            Get
                Return ResourceManager.GetString("ToDate3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToDisc() As String
            Get
                Return ResourceManager.GetString("ToDisc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Togeneral() As String
            Get
                Return ResourceManager.GetString("Togeneral", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToHour() As String
            Get
                Return ResourceManager.GetString("ToHour", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToHour2() As String
            Get
                Return ResourceManager.GetString("ToHour2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToHour3() As String
            Get
                Return ResourceManager.GetString("ToHour3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToNo() As String
            Get
                Return ResourceManager.GetString("ToNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TopLabel() As String
            Get
                Return ResourceManager.GetString("TopLabel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToS() As String
            Get
                Return ResourceManager.GetString("ToS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToStore() As String
            Get
                Return ResourceManager.GetString("ToStore", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Total() As String
            Get
                Return ResourceManager.GetString("Total", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Total1() As String
            Get
                Return ResourceManager.GetString("Total1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Total11() As String
            Get
                Return ResourceManager.GetString("Total11", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Total2() As String
            Get
                Return ResourceManager.GetString("Total2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalBeforeTaxAfterDisc() As String
            Get
                Return ResourceManager.GetString("TotalBeforeTaxAfterDisc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalBeforeTaxAndDisc() As String
            Get
                Return ResourceManager.GetString("TotalBeforeTaxAndDisc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalCash() As String
            Get
                Return ResourceManager.GetString("TotalCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalCost() As String
            Get
                Return ResourceManager.GetString("TotalCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalCost1() As String
            Get
                Return ResourceManager.GetString("TotalCost1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalCosts() As String
            Get
                Return ResourceManager.GetString("TotalCosts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalCredit() As String
            Get
                Return ResourceManager.GetString("TotalCredit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalCreditSales() As String
            Get
                Return ResourceManager.GetString("TotalCreditSales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalCustDisp() As String
            Get
                Return ResourceManager.GetString("TotalCustDisp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalDeposite() As String
            Get
                Return ResourceManager.GetString("TotalDeposite", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalDisc() As String
            Get
                Return ResourceManager.GetString("TotalDisc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalEBT() As String
            Get
                Return ResourceManager.GetString("TotalEBT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property totalETB() As String
            Get
                Return ResourceManager.GetString("totalETB", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalExp() As String
            Get
                Return ResourceManager.GetString("TotalExp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalHours() As String
            Get
                Return ResourceManager.GetString("TotalHours", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalImport() As String
            Get
                Return ResourceManager.GetString("TotalImport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalInvoiceNumber() As String
            Get
                Return ResourceManager.GetString("TotalInvoiceNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalInvoiceNumberWS() As String
            Get
                Return ResourceManager.GetString("TotalInvoiceNumberWS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalNew() As String
            Get
                Return ResourceManager.GetString("TotalNew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalOfCValue() As String
            Get
                Return ResourceManager.GetString("TotalOfCValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalOfValue() As String
            Get
                Return ResourceManager.GetString("TotalOfValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalPaymentTypes() As String
            Get
                Return ResourceManager.GetString("TotalPaymentTypes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalPrem() As String
            Get
                Return ResourceManager.GetString("TotalPrem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalPrice() As String
            Get
                Return ResourceManager.GetString("TotalPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalPriceEBT() As String
            Get
                Return ResourceManager.GetString("TotalPriceEBT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalPriceWithoutTax() As String
            Get
                Return ResourceManager.GetString("TotalPriceWithoutTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalPriceWithTax() As String
            Get
                Return ResourceManager.GetString("TotalPriceWithTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalProfit() As String
            Get
                Return ResourceManager.GetString("TotalProfit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Totalprofit1() As String
            Get
                Return ResourceManager.GetString("Totalprofit1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalProfitVirual() As String
            Get
                Return ResourceManager.GetString("TotalProfitVirual", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalPurch() As String
            Get
                Return ResourceManager.GetString("TotalPurch", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalPurchaseNumber() As String
            Get
                Return ResourceManager.GetString("TotalPurchaseNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalRetern() As String
            Get
                Return ResourceManager.GetString("TotalRetern", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property totalsalesNew() As String
            Get
                Return ResourceManager.GetString("totalsalesNew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalSelectedInvoice() As String
            Get
                Return ResourceManager.GetString("TotalSelectedInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalSelectedInvoiceWS() As String
            Get
                Return ResourceManager.GetString("TotalSelectedInvoiceWS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalTax() As String
            Get
                Return ResourceManager.GetString("TotalTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalText() As String
            Get
                Return ResourceManager.GetString("TotalText", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalValue() As String
            Get
                Return ResourceManager.GetString("TotalValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalvaoucherNumber() As String
            Get
                Return ResourceManager.GetString("TotalvaoucherNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToTime() As String
            Get
                Return ResourceManager.GetString("ToTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotlWithoutTax() As String
            Get
                Return ResourceManager.GetString("TotlWithoutTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotlWithTax() As String
            Get
                Return ResourceManager.GetString("TotlWithTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TradeName() As String
            Get
                Return ResourceManager.GetString("TradeName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TranferImages() As String
            Get
                Return ResourceManager.GetString("TranferImages", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TraningCashier() As String
            Get
                Return ResourceManager.GetString("TraningCashier", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Tranning() As String
            Get
                Return ResourceManager.GetString("Tranning", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Trans() As String
            Get
                Return ResourceManager.GetString("Trans", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Transaction() As String
            Get
                Return ResourceManager.GetString("Transaction", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransBarcode() As String
            Get
                Return ResourceManager.GetString("TransBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TranschequeAcc() As String
            Get
                Return ResourceManager.GetString("TranschequeAcc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransDate() As String
            Get
                Return ResourceManager.GetString("TransDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransDetales() As String
            Get
                Return ResourceManager.GetString("TransDetales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransferBetweenDate() As String
            Get
                Return ResourceManager.GetString("TransferBetweenDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransferImageToServer() As String
            Get
                Return ResourceManager.GetString("TransferImageToServer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property transferserver() As String
            Get
                Return ResourceManager.GetString("transferserver", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransferTaxSettings() As String
            Get
                Return ResourceManager.GetString("TransferTaxSettings", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransfromStore() As String
            Get
                Return ResourceManager.GetString("TransfromStore", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransID() As String
            Get
                Return ResourceManager.GetString("TransID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransInfo() As String
            Get
                Return ResourceManager.GetString("TransInfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransItemDesc() As String
            Get
                Return ResourceManager.GetString("TransItemDesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransNo() As String
            Get
                Return ResourceManager.GetString("TransNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransNoSerial() As String
            Get
                Return ResourceManager.GetString("TransNoSerial", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransOperation() As String
            Get
                Return ResourceManager.GetString("TransOperation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Transportation() As String
            Get
                Return ResourceManager.GetString("Transportation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransQty() As String
            Get
                Return ResourceManager.GetString("TransQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransQtyAvailable() As String
            Get
                Return ResourceManager.GetString("TransQtyAvailable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransQtyAvailable1() As String
            Get
                Return ResourceManager.GetString("TransQtyAvailable1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransQtyStore() As String
            Get
                Return ResourceManager.GetString("TransQtyStore", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransSelectAll() As String
            Get
                Return ResourceManager.GetString("TransSelectAll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransSlave() As String
            Get
                Return ResourceManager.GetString("TransSlave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransStore() As String
            Get
                Return ResourceManager.GetString("TransStore", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransSupplierAcc() As String
            Get
                Return ResourceManager.GetString("TransSupplierAcc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransTaxDate() As String
            Get
                Return ResourceManager.GetString("TransTaxDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransTaxDateSetting() As String
            Get
                Return ResourceManager.GetString("TransTaxDateSetting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransToCloud() As String
            Get
                Return ResourceManager.GetString("TransToCloud", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransToStore() As String
            Get
                Return ResourceManager.GetString("TransToStore", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransType() As String
            Get
                Return ResourceManager.GetString("TransType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransValue() As String
            Get
                Return ResourceManager.GetString("TransValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TrasferSupplier() As String
            Get
                Return ResourceManager.GetString("TrasferSupplier", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TraveledDistance() As String
            Get
                Return ResourceManager.GetString("TraveledDistance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TreeSetting() As String
            Get
                Return ResourceManager.GetString("TreeSetting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Tto() As String
            Get
                Return ResourceManager.GetString("Tto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Tuesday() As String
            Get
                Return ResourceManager.GetString("Tuesday", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Two() As String
            Get
                Return ResourceManager.GetString("Two", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property txError() As String
            Get
                Return ResourceManager.GetString("txError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TxtSize() As String
            Get
                Return ResourceManager.GetString("TxtSize", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Type() As String
            Get
                Return ResourceManager.GetString("Type", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TypeBusns() As String
            Get
                Return ResourceManager.GetString("TypeBusns", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TypePrice() As String
            Get
                Return ResourceManager.GetString("TypePrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TypeT() As String
            Get
                Return ResourceManager.GetString("TypeT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property typPay() As String
            Get
                Return ResourceManager.GetString("typPay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property u() As String
            Get
                Return ResourceManager.GetString("u", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UI() As String
            Get
                Return ResourceManager.GetString("UI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UnderScore() As String
            Get
                Return ResourceManager.GetString("UnderScore", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UnderTax() As String
            Get
                Return ResourceManager.GetString("UnderTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UndoAccInteg() As String
            Get
                Return ResourceManager.GetString("UndoAccInteg", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UndoBackupSettings() As String
            Get
                Return ResourceManager.GetString("UndoBackupSettings", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UndoPoint() As String
            Get
                Return ResourceManager.GetString("UndoPoint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UndoSalesScreenSettings() As String
            Get
                Return ResourceManager.GetString("UndoSalesScreenSettings", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Unit() As String
            Get
                Return ResourceManager.GetString("Unit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UnitADesc() As String
            Get
                Return ResourceManager.GetString("UnitADesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UnitExchange() As String
            Get
                Return ResourceManager.GetString("UnitExchange", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UnitName() As String
            Get
                Return ResourceManager.GetString("UnitName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UnitNo() As String
            Get
                Return ResourceManager.GetString("UnitNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UnitPrice() As String
            Get
                Return ResourceManager.GetString("UnitPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UnitPrice1() As String
            Get
                Return ResourceManager.GetString("UnitPrice1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UnitPriceWithTDS() As String
            Get
                Return ResourceManager.GetString("UnitPriceWithTDS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UnitPriceWithTDSs() As String
            Get
                Return ResourceManager.GetString("UnitPriceWithTDSs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Units() As String
            Get
                Return ResourceManager.GetString("Units", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UnssignAll() As String
            Get
                Return ResourceManager.GetString("UnssignAll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Update() As String
            Get
                Return ResourceManager.GetString("Update", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateAltratvItem() As String
            Get
                Return ResourceManager.GetString("UpdateAltratvItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateCreditCards() As String
            Get
                Return ResourceManager.GetString("UpdateCreditCards", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateCustomer() As String
            Get
                Return ResourceManager.GetString("UpdateCustomer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateFlavors() As String
            Get
                Return ResourceManager.GetString("UpdateFlavors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateGiftVoucher() As String
            Get
                Return ResourceManager.GetString("UpdateGiftVoucher", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateItem() As String
            Get
                Return ResourceManager.GetString("UpdateItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateItems() As String
            Get
                Return ResourceManager.GetString("UpdateItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateMainCat() As String
            Get
                Return ResourceManager.GetString("UpdateMainCat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateMassMsg() As String
            Get
                Return ResourceManager.GetString("UpdateMassMsg", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateOffers() As String
            Get
                Return ResourceManager.GetString("UpdateOffers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateOld() As String
            Get
                Return ResourceManager.GetString("UpdateOld", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdatePointCard() As String
            Get
                Return ResourceManager.GetString("UpdatePointCard", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdatePrice() As String
            Get
                Return ResourceManager.GetString("UpdatePrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateProducts() As String
            Get
                Return ResourceManager.GetString("UpdateProducts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateQty() As String
            Get
                Return ResourceManager.GetString("UpdateQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateQtyByPur() As String
            Get
                Return ResourceManager.GetString("UpdateQtyByPur", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateSubCat() As String
            Get
                Return ResourceManager.GetString("UpdateSubCat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UpdateSubCategores() As String
            Get
                Return ResourceManager.GetString("UpdateSubCategores", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
