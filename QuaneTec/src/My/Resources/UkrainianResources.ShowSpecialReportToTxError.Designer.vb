Namespace My.Resources

    Partial Friend Module UkrainianResources

        Friend ReadOnly Property ShowSpecialReport() As String
            Get
                Return ResourceManager.GetString("ShowSpecialReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowStoreSale() As String
            Get
                Return ResourceManager.GetString("ShowStoreSale", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowTaxButton() As String
            Get
                Return ResourceManager.GetString("ShowTaxButton", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowTotalInPrintInv() As String
            Get
                Return ResourceManager.GetString("ShowTotalInPrintInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowType() As String
            Get
                Return ResourceManager.GetString("ShowType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ShowZeroQty() As String
            Get
                Return ResourceManager.GetString("ShowZeroQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Siven() As String
            Get
                Return ResourceManager.GetString("Siven", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Six() As String
            Get
                Return ResourceManager.GetString("Six", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SixDigit() As String
            Get
                Return ResourceManager.GetString("SixDigit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SMS() As String
            Get
                Return ResourceManager.GetString("SMS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SN() As String
            Get
                Return ResourceManager.GetString("SN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SortByDes() As String
            Get
                Return ResourceManager.GetString("SortByDes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SortByID() As String
            Get
                Return ResourceManager.GetString("SortByID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SortWidth() As String
            Get
                Return ResourceManager.GetString("SortWidth", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Special() As String
            Get
                Return ResourceManager.GetString("Special", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SplitCustomerOrder() As String
            Get
                Return ResourceManager.GetString("SplitCustomerOrder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Splitmerge() As String
            Get
                Return ResourceManager.GetString("Splitmerge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlServerInformation() As String
            Get
                Return ResourceManager.GetString("sqlServerInformation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SSA() As String
            Get
                Return ResourceManager.GetString("SSA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StaffMeals() As String
            Get
                Return ResourceManager.GetString("StaffMeals", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StartBalanceDays() As String
            Get
                Return ResourceManager.GetString("StartBalanceDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StartBegin() As String
            Get
                Return ResourceManager.GetString("StartBegin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StartContract() As String
            Get
                Return ResourceManager.GetString("StartContract", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StartDate() As String
            Get
                Return ResourceManager.GetString("StartDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StartDiscount() As String
            Get
                Return ResourceManager.GetString("StartDiscount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StartPhotography() As String
            Get
                Return ResourceManager.GetString("StartPhotography", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StartQty() As String
            Get
                Return ResourceManager.GetString("StartQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StartTime() As String
            Get
                Return ResourceManager.GetString("StartTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StartWorkDate() As String
            Get
                Return ResourceManager.GetString("StartWorkDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StarWait() As String
            Get
                Return ResourceManager.GetString("StarWait", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Statment() As String
            Get
                Return ResourceManager.GetString("Statment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StatmentOfAccount() As String
            Get
                Return ResourceManager.GetString("StatmentOfAccount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Status() As String
            Get
                Return ResourceManager.GetString("Status", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StatusType() As String
            Get
                Return ResourceManager.GetString("StatusType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StockTaking() As String
            Get
                Return ResourceManager.GetString("StockTaking", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StopPhotography() As String
            Get
                Return ResourceManager.GetString("StopPhotography", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StopSale() As String
            Get
                Return ResourceManager.GetString("StopSale", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StorageExp() As String
            Get
                Return ResourceManager.GetString("StorageExp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Store() As String
            Get
                Return ResourceManager.GetString("Store", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Store1() As String
            Get
                Return ResourceManager.GetString("Store1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StoreA() As String
            Get
                Return ResourceManager.GetString("StoreA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StoreAddress() As String
            Get
                Return ResourceManager.GetString("StoreAddress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StoreInfo() As String
            Get
                Return ResourceManager.GetString("StoreInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StoreName() As String
            Get
                Return ResourceManager.GetString("StoreName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StoreNote() As String
            Get
                Return ResourceManager.GetString("StoreNote", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StorePhone1() As String
            Get
                Return ResourceManager.GetString("StorePhone1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StorePhone2() As String
            Get
                Return ResourceManager.GetString("StorePhone2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StorID() As String
            Get
                Return ResourceManager.GetString("StorID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property String1() As String
            Get
                Return ResourceManager.GetString("String1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StripDelete() As String
            Get
                Return ResourceManager.GetString("StripDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StripExit() As String
            Get
                Return ResourceManager.GetString("StripExit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StripNew() As String
            Get
                Return ResourceManager.GetString("StripNew", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StripPrint() As String
            Get
                Return ResourceManager.GetString("StripPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StripRefresh() As String
            Get
                Return ResourceManager.GetString("StripRefresh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StripSave() As String
            Get
                Return ResourceManager.GetString("StripSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StripSearch() As String
            Get
                Return ResourceManager.GetString("StripSearch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StripUpdate() As String
            Get
                Return ResourceManager.GetString("StripUpdate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Sub2() As String
            Get
                Return ResourceManager.GetString("Sub2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubCat() As String
            Get
                Return ResourceManager.GetString("SubCat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubCat1() As String
            Get
                Return ResourceManager.GetString("SubCat1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubCatCust() As String
            Get
                Return ResourceManager.GetString("SubCatCust", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubCatDesc() As String
            Get
                Return ResourceManager.GetString("SubCatDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubCategory() As String
            Get
                Return ResourceManager.GetString("SubCategory", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubCatInsert() As String
            Get
                Return ResourceManager.GetString("SubCatInsert", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubCatNo() As String
            Get
                Return ResourceManager.GetString("SubCatNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubItemName() As String
            Get
                Return ResourceManager.GetString("SubItemName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubItemPrice() As String
            Get
                Return ResourceManager.GetString("SubItemPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubTotal() As String
            Get
                Return ResourceManager.GetString("SubTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SumInvoice() As String
            Get
                Return ResourceManager.GetString("SumInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Sunday() As String
            Get
                Return ResourceManager.GetString("Sunday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SupFax() As String
            Get
                Return ResourceManager.GetString("SupFax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SupInfo() As String
            Get
                Return ResourceManager.GetString("SupInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SupInvNo() As String
            Get
                Return ResourceManager.GetString("SupInvNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SupName() As String
            Get
                Return ResourceManager.GetString("SupName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppBarcode() As String
            Get
                Return ResourceManager.GetString("SuppBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppFromDate() As String
            Get
                Return ResourceManager.GetString("SuppFromDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppInvNo() As String
            Get
                Return ResourceManager.GetString("SuppInvNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppItemDesc() As String
            Get
                Return ResourceManager.GetString("SuppItemDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppLastCost() As String
            Get
                Return ResourceManager.GetString("SuppLastCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Supplier() As String
            Get
                Return ResourceManager.GetString("Supplier", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Supplier1() As String
            Get
                Return ResourceManager.GetString("Supplier1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SupplierCost() As String
            Get
                Return ResourceManager.GetString("SupplierCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SupplierInfo() As String
            Get
                Return ResourceManager.GetString("SupplierInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property supplierName() As String
            Get
                Return ResourceManager.GetString("supplierName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SupplierNo() As String
            Get
                Return ResourceManager.GetString("SupplierNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Suppliers2() As String
            Get
                Return ResourceManager.GetString("Suppliers2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppliersCost() As String
            Get
                Return ResourceManager.GetString("SuppliersCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppLowerCost() As String
            Get
                Return ResourceManager.GetString("SuppLowerCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppName() As String
            Get
                Return ResourceManager.GetString("SuppName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppQty() As String
            Get
                Return ResourceManager.GetString("SuppQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppStore() As String
            Get
                Return ResourceManager.GetString("SuppStore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppToDate() As String
            Get
                Return ResourceManager.GetString("SuppToDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppTotalPrice() As String
            Get
                Return ResourceManager.GetString("SuppTotalPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SuppUpperCost() As String
            Get
                Return ResourceManager.GetString("SuppUpperCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SupUnderTax() As String
            Get
                Return ResourceManager.GetString("SupUnderTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Swipe() As String
            Get
                Return ResourceManager.GetString("Swipe", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SyriaCust() As String
            Get
                Return ResourceManager.GetString("SyriaCust", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property System() As String
            Get
                Return ResourceManager.GetString("System", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SystemType() As String
            Get
                Return ResourceManager.GetString("SystemType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TabAccountIntegration() As String
            Get
                Return ResourceManager.GetString("TabAccountIntegration", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TabActivePoints() As String
            Get
                Return ResourceManager.GetString("TabActivePoints", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TabBackup() As String
            Get
                Return ResourceManager.GetString("TabBackup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TabCards() As String
            Get
                Return ResourceManager.GetString("TabCards", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TabColors() As String
            Get
                Return ResourceManager.GetString("TabColors", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TabCurrency() As String
            Get
                Return ResourceManager.GetString("TabCurrency", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TabelsInfo() As String
            Get
                Return ResourceManager.GetString("TabelsInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TabImage() As String
            Get
                Return ResourceManager.GetString("TabImage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TabInventories() As String
            Get
                Return ResourceManager.GetString("TabInventories", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Table() As String
            Get
                Return ResourceManager.GetString("Table", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TableBarcode() As String
            Get
                Return ResourceManager.GetString("TableBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TableBarcodeGroup() As String
            Get
                Return ResourceManager.GetString("TableBarcodeGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TableImage() As String
            Get
                Return ResourceManager.GetString("TableImage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TableImg() As String
            Get
                Return ResourceManager.GetString("TableImg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TableName() As String
            Get
                Return ResourceManager.GetString("TableName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TableNameGroup() As String
            Get
                Return ResourceManager.GetString("TableNameGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TableNameTrans() As String
            Get
                Return ResourceManager.GetString("TableNameTrans", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TableNo() As String
            Get
                Return ResourceManager.GetString("TableNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TableNumber() As String
            Get
                Return ResourceManager.GetString("TableNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tablestart() As String
            Get
                Return ResourceManager.GetString("Tablestart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TabletPoint() As String
            Get
                Return ResourceManager.GetString("TabletPoint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TabMaintenance() As String
            Get
                Return ResourceManager.GetString("TabMaintenance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TabPoint() As String
            Get
                Return ResourceManager.GetString("TabPoint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TADesc() As String
            Get
                Return ResourceManager.GetString("TADesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Takeaway() As String
            Get
                Return ResourceManager.GetString("Takeaway", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tax() As String
            Get
                Return ResourceManager.GetString("Tax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxAccount() As String
            Get
                Return ResourceManager.GetString("TaxAccount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxExP() As String
            Get
                Return ResourceManager.GetString("TaxExP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxFormat() As String
            Get
                Return ResourceManager.GetString("TaxFormat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxFree() As String
            Get
                Return ResourceManager.GetString("TaxFree", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxFreeNo() As String
            Get
                Return ResourceManager.GetString("TaxFreeNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxID() As String
            Get
                Return ResourceManager.GetString("TaxID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxInfo() As String
            Get
                Return ResourceManager.GetString("TaxInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxNo() As String
            Get
                Return ResourceManager.GetString("TaxNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxNoSup() As String
            Get
                Return ResourceManager.GetString("TaxNoSup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxNumber() As String
            Get
                Return ResourceManager.GetString("TaxNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxPer() As String
            Get
                Return ResourceManager.GetString("TaxPer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxPerc() As String
            Get
                Return ResourceManager.GetString("TaxPerc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxPerGeneral() As String
            Get
                Return ResourceManager.GetString("TaxPerGeneral", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxPerWS() As String
            Get
                Return ResourceManager.GetString("TaxPerWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxRepByInv() As String
            Get
                Return ResourceManager.GetString("TaxRepByInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxReport() As String
            Get
                Return ResourceManager.GetString("TaxReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxSign() As String
            Get
                Return ResourceManager.GetString("TaxSign", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxTotal() As String
            Get
                Return ResourceManager.GetString("TaxTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxValue() As String
            Get
                Return ResourceManager.GetString("TaxValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TaxValues() As String
            Get
                Return ResourceManager.GetString("TaxValues", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TeamViewer() As String
            Get
                Return ResourceManager.GetString("TeamViewer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TelephonNo() As String
            Get
                Return ResourceManager.GetString("TelephonNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property temColor2() As String
            Get
                Return ResourceManager.GetString("temColor2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TextColor() As String
            Get
                Return ResourceManager.GetString("TextColor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TextColor7() As String
            Get
                Return ResourceManager.GetString("TextColor7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property thankYou() As String
            Get
                Return ResourceManager.GetString("thankYou", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ThatAbout() As String
            Get
                Return ResourceManager.GetString("ThatAbout", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ThisMainCatUsedBefore() As String
            Get
                Return ResourceManager.GetString("ThisMainCatUsedBefore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Three() As String
            Get
                Return ResourceManager.GetString("Three", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Thursday() As String
            Get
                Return ResourceManager.GetString("Thursday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Time() As String
            Get
                Return ResourceManager.GetString("Time", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Time1() As String
            Get
                Return ResourceManager.GetString("Time1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TimeIn() As String
            Get
                Return ResourceManager.GetString("TimeIn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TimeOut() As String
            Get
                Return ResourceManager.GetString("TimeOut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TimePickerOrder() As String
            Get
                Return ResourceManager.GetString("TimePickerOrder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TimeRecieptOrder() As String
            Get
                Return ResourceManager.GetString("TimeRecieptOrder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TmaEn() As String
            Get
                Return ResourceManager.GetString("TmaEn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property To1() As String
            Get
                Return ResourceManager.GetString("To1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToDate() As String
            Get
                Return ResourceManager.GetString("ToDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToDate1() As String
            Get
                Return ResourceManager.GetString("ToDate1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToDate2() As String
            Get
                Return ResourceManager.GetString("ToDate2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToDate3() As String
            Get
                Return ResourceManager.GetString("ToDate3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToDisc() As String
            Get
                Return ResourceManager.GetString("ToDisc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Togeneral() As String
            Get
                Return ResourceManager.GetString("Togeneral", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToHour() As String
            Get
                Return ResourceManager.GetString("ToHour", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToHour2() As String
            Get
                Return ResourceManager.GetString("ToHour2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToHour3() As String
            Get
                Return ResourceManager.GetString("ToHour3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToNo() As String
            Get
                Return ResourceManager.GetString("ToNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TopLabel() As String
            Get
                Return ResourceManager.GetString("TopLabel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToS() As String
            Get
                Return ResourceManager.GetString("ToS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToStore() As String
            Get
                Return ResourceManager.GetString("ToStore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Total() As String
            Get
                Return ResourceManager.GetString("Total", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Total1() As String
            Get
                Return ResourceManager.GetString("Total1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Total11() As String
            Get
                Return ResourceManager.GetString("Total11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Total2() As String
            Get
                Return ResourceManager.GetString("Total2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalBeforeTaxAfterDisc() As String
            Get
                Return ResourceManager.GetString("TotalBeforeTaxAfterDisc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalBeforeTaxAndDisc() As String
            Get
                Return ResourceManager.GetString("TotalBeforeTaxAndDisc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalCash() As String
            Get
                Return ResourceManager.GetString("TotalCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalCost() As String
            Get
                Return ResourceManager.GetString("TotalCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalCost1() As String
            Get
                Return ResourceManager.GetString("TotalCost1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalCosts() As String
            Get
                Return ResourceManager.GetString("TotalCosts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalCredit() As String
            Get
                Return ResourceManager.GetString("TotalCredit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalCreditSales() As String
            Get
                Return ResourceManager.GetString("TotalCreditSales", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalCustDisp() As String
            Get
                Return ResourceManager.GetString("TotalCustDisp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalDeposite() As String
            Get
                Return ResourceManager.GetString("TotalDeposite", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalDisc() As String
            Get
                Return ResourceManager.GetString("TotalDisc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalEBT() As String
            Get
                Return ResourceManager.GetString("TotalEBT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalExp() As String
            Get
                Return ResourceManager.GetString("TotalExp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalHours() As String
            Get
                Return ResourceManager.GetString("TotalHours", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalImport() As String
            Get
                Return ResourceManager.GetString("TotalImport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalInvoiceNumber() As String
            Get
                Return ResourceManager.GetString("TotalInvoiceNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalInvoiceNumberWS() As String
            Get
                Return ResourceManager.GetString("TotalInvoiceNumberWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalNew() As String
            Get
                Return ResourceManager.GetString("TotalNew", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalOfCValue() As String
            Get
                Return ResourceManager.GetString("TotalOfCValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalOfValue() As String
            Get
                Return ResourceManager.GetString("TotalOfValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalPrem() As String
            Get
                Return ResourceManager.GetString("TotalPrem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalPrice() As String
            Get
                Return ResourceManager.GetString("TotalPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalPriceEBT() As String
            Get
                Return ResourceManager.GetString("TotalPriceEBT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalPriceWithoutTax() As String
            Get
                Return ResourceManager.GetString("TotalPriceWithoutTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalPriceWithTax() As String
            Get
                Return ResourceManager.GetString("TotalPriceWithTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalProfit() As String
            Get
                Return ResourceManager.GetString("TotalProfit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Totalprofit1() As String
            Get
                Return ResourceManager.GetString("Totalprofit1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalProfitVirual() As String
            Get
                Return ResourceManager.GetString("TotalProfitVirual", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalPurch() As String
            Get
                Return ResourceManager.GetString("TotalPurch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalPurchaseNumber() As String
            Get
                Return ResourceManager.GetString("TotalPurchaseNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalRetern() As String
            Get
                Return ResourceManager.GetString("TotalRetern", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property totalsalesNew() As String
            Get
                Return ResourceManager.GetString("totalsalesNew", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalSelectedInvoice() As String
            Get
                Return ResourceManager.GetString("TotalSelectedInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalSelectedInvoiceWS() As String
            Get
                Return ResourceManager.GetString("TotalSelectedInvoiceWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalTax() As String
            Get
                Return ResourceManager.GetString("TotalTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalText() As String
            Get
                Return ResourceManager.GetString("TotalText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalValue() As String
            Get
                Return ResourceManager.GetString("TotalValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotalvaoucherNumber() As String
            Get
                Return ResourceManager.GetString("TotalvaoucherNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ToTime() As String
            Get
                Return ResourceManager.GetString("ToTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotlWithoutTax() As String
            Get
                Return ResourceManager.GetString("TotlWithoutTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TotlWithTax() As String
            Get
                Return ResourceManager.GetString("TotlWithTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TradeName() As String
            Get
                Return ResourceManager.GetString("TradeName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TranferImages() As String
            Get
                Return ResourceManager.GetString("TranferImages", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TraningCashier() As String
            Get
                Return ResourceManager.GetString("TraningCashier", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tranning() As String
            Get
                Return ResourceManager.GetString("Tranning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TranningMass() As String
            Get
                Return ResourceManager.GetString("TranningMass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Trans() As String
            Get
                Return ResourceManager.GetString("Trans", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Transaction() As String
            Get
                Return ResourceManager.GetString("Transaction", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransBarcode() As String
            Get
                Return ResourceManager.GetString("TransBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransDate() As String
            Get
                Return ResourceManager.GetString("TransDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransDetales() As String
            Get
                Return ResourceManager.GetString("TransDetales", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransferTaxSettings() As String
            Get
                Return ResourceManager.GetString("TransferTaxSettings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransfromStore() As String
            Get
                Return ResourceManager.GetString("TransfromStore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransID() As String
            Get
                Return ResourceManager.GetString("TransID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransInfo() As String
            Get
                Return ResourceManager.GetString("TransInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransItemDesc() As String
            Get
                Return ResourceManager.GetString("TransItemDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransNo() As String
            Get
                Return ResourceManager.GetString("TransNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransNoSerial() As String
            Get
                Return ResourceManager.GetString("TransNoSerial", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransOperation() As String
            Get
                Return ResourceManager.GetString("TransOperation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Transportation() As String
            Get
                Return ResourceManager.GetString("Transportation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransQty() As String
            Get
                Return ResourceManager.GetString("TransQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransQtyAvailable() As String
            Get
                Return ResourceManager.GetString("TransQtyAvailable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransQtyAvailable1() As String
            Get
                Return ResourceManager.GetString("TransQtyAvailable1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransQtyStore() As String
            Get
                Return ResourceManager.GetString("TransQtyStore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransSelectAll() As String
            Get
                Return ResourceManager.GetString("TransSelectAll", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransSlave() As String
            Get
                Return ResourceManager.GetString("TransSlave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransStore() As String
            Get
                Return ResourceManager.GetString("TransStore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransTaxDate() As String
            Get
                Return ResourceManager.GetString("TransTaxDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransTaxDateSetting() As String
            Get
                Return ResourceManager.GetString("TransTaxDateSetting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransToCloud() As String
            Get
                Return ResourceManager.GetString("TransToCloud", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransToStore() As String
            Get
                Return ResourceManager.GetString("TransToStore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransType() As String
            Get
                Return ResourceManager.GetString("TransType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransValue() As String
            Get
                Return ResourceManager.GetString("TransValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TraveledDistance() As String
            Get
                Return ResourceManager.GetString("TraveledDistance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TreeSetting() As String
            Get
                Return ResourceManager.GetString("TreeSetting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tto() As String
            Get
                Return ResourceManager.GetString("Tto", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tuesday() As String
            Get
                Return ResourceManager.GetString("Tuesday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Two() As String
            Get
                Return ResourceManager.GetString("Two", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property txError() As String
            Get
                Return ResourceManager.GetString("txError", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
