Namespace My.Resources

    Partial Friend Class TurkishResources

        Friend Shared ReadOnly Property CustSupplierInfo() As String
            Get
                Return ResourceManager.GetString("CustSupplierInfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustSupplierMobileNo() As String
            Get
                Return ResourceManager.GetString("CustSupplierMobileNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustSupplierName() As String
            Get
                Return ResourceManager.GetString("CustSupplierName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustSupplierNationalNo() As String
            Get
                Return ResourceManager.GetString("CustSupplierNationalNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustTax() As String
            Get
                Return ResourceManager.GetString("CustTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustTotalPurchase() As String
            Get
                Return ResourceManager.GetString("CustTotalPurchase", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustTree() As String
            Get
                Return ResourceManager.GetString("CustTree", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Custumer() As String
            Get
                Return ResourceManager.GetString("Custumer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustumerPre() As String
            Get
                Return ResourceManager.GetString("CustumerPre", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CVV2() As String
            Get
                Return ResourceManager.GetString("CVV2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property D() As String
            Get
                Return ResourceManager.GetString("D", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DAddress() As String
            Get
                Return ResourceManager.GetString("DAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DailyReportToSalesProducts() As String
            Get
                Return ResourceManager.GetString("DailyReportToSalesProducts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DailyReportToSalesProducts2() As String
            Get
                Return ResourceManager.GetString("DailyReportToSalesProducts2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DailyReportTotalSalesByUsers() As String
            Get
                Return ResourceManager.GetString("DailyReportTotalSalesByUsers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DatabaseName() As String
            Get
                Return ResourceManager.GetString("DatabaseName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DataGridGift() As String
            Get
                Return ResourceManager.GetString("DataGridGift", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Date1() As String
            Get
                Return ResourceManager.GetString("Date1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Date2() As String
            Get
                Return ResourceManager.GetString("Date2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DateAction() As String
            Get
                Return ResourceManager.GetString("DateAction", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DateBegin() As String
            Get
                Return ResourceManager.GetString("DateBegin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DateDayCount() As String
            Get
                Return ResourceManager.GetString("DateDayCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DateInv() As String
            Get
                Return ResourceManager.GetString("DateInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DateNow() As String
            Get
                Return ResourceManager.GetString("DateNow", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DatePermiums() As String
            Get
                Return ResourceManager.GetString("DatePermiums", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DateTomorow() As String
            Get
                Return ResourceManager.GetString("DateTomorow", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DayChart() As String
            Get
                Return ResourceManager.GetString("DayChart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DayCount() As String
            Get
                Return ResourceManager.GetString("DayCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DayPreChart() As String
            Get
                Return ResourceManager.GetString("DayPreChart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DBName() As String
            Get
                Return ResourceManager.GetString("DBName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DbNameSetting() As String
            Get
                Return ResourceManager.GetString("DbNameSetting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DbNm() As String
            Get
                Return ResourceManager.GetString("DbNm", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DbPass() As String
            Get
                Return ResourceManager.GetString("DbPass", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Ddot() As String
            Get
                Return ResourceManager.GetString("Ddot", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Debit() As String
            Get
                Return ResourceManager.GetString("Debit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DebtCount() As String
            Get
                Return ResourceManager.GetString("DebtCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DebtRoof() As String
            Get
                Return ResourceManager.GetString("DebtRoof", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeceimalPlaces() As String
            Get
                Return ResourceManager.GetString("DeceimalPlaces", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DedOfExp() As String
            Get
                Return ResourceManager.GetString("DedOfExp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Default1() As String
            Get
                Return ResourceManager.GetString("Default1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Defaultinvoice() As String
            Get
                Return ResourceManager.GetString("Defaultinvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DelAouto() As String
            Get
                Return ResourceManager.GetString("DelAouto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DelaySplash() As String
            Get
                Return ResourceManager.GetString("DelaySplash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DelBlack() As String
            Get
                Return ResourceManager.GetString("DelBlack", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DelCasher() As String
            Get
                Return ResourceManager.GetString("DelCasher", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DelegateName() As String
            Get
                Return ResourceManager.GetString("DelegateName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Delete() As String
            Get
                Return ResourceManager.GetString("Delete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteBarcode() As String
            Get
                Return ResourceManager.GetString("DeleteBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteDisplayScreenImage() As String
            Get
                Return ResourceManager.GetString("DeleteDisplayScreenImage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteImage() As String
            Get
                Return ResourceManager.GetString("DeleteImage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteItemOfGrid() As String
            Get
                Return ResourceManager.GetString("DeleteItemOfGrid", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteItems() As String
            Get
                Return ResourceManager.GetString("DeleteItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteLogo() As String
            Get
                Return ResourceManager.GetString("DeleteLogo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteLogoProductPanel() As String
            Get
                Return ResourceManager.GetString("DeleteLogoProductPanel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteOldProducts() As String
            Get
                Return ResourceManager.GetString("DeleteOldProducts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteQtyProdect() As String
            Get
                Return ResourceManager.GetString("DeleteQtyProdect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteZero() As String
            Get
                Return ResourceManager.GetString("DeleteZero", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteZeroCost() As String
            Get
                Return ResourceManager.GetString("DeleteZeroCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteZeroQuantity() As String
            Get
                Return ResourceManager.GetString("DeleteZeroQuantity", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DelevaryValue() As String
            Get
                Return ResourceManager.GetString("DelevaryValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleveryCost() As String
            Get
                Return ResourceManager.GetString("DeleveryCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Deleviry() As String
            Get
                Return ResourceManager.GetString("Deleviry", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleviryPend() As String
            Get
                Return ResourceManager.GetString("DeleviryPend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DelFromDate() As String
            Get
                Return ResourceManager.GetString("DelFromDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Delivery() As String
            Get
                Return ResourceManager.GetString("Delivery", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Delivery2() As String
            Get
                Return ResourceManager.GetString("Delivery2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeliveryCompany() As String
            Get
                Return ResourceManager.GetString("DeliveryCompany", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeliveryCost() As String
            Get
                Return ResourceManager.GetString("DeliveryCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeliveryLanguage() As String
            Get
                Return ResourceManager.GetString("DeliveryLanguage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeliveryNumberofCopy() As String
            Get
                Return ResourceManager.GetString("DeliveryNumberofCopy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeliveryPrinter() As String
            Get
                Return ResourceManager.GetString("DeliveryPrinter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeliveryReport() As String
            Get
                Return ResourceManager.GetString("DeliveryReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeliveryValue() As String
            Get
                Return ResourceManager.GetString("DeliveryValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DelManual() As String
            Get
                Return ResourceManager.GetString("DelManual", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DelOldQty() As String
            Get
                Return ResourceManager.GetString("DelOldQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DelSerach() As String
            Get
                Return ResourceManager.GetString("DelSerach", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DelToDate() As String
            Get
                Return ResourceManager.GetString("DelToDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Deposite() As String
            Get
                Return ResourceManager.GetString("Deposite", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DepositReport() As String
            Get
                Return ResourceManager.GetString("DepositReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Desc() As String
            Get
                Return ResourceManager.GetString("Desc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DescAr() As String
            Get
                Return ResourceManager.GetString("DescAr", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DescEn() As String
            Get
                Return ResourceManager.GetString("DescEn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Description() As String
            Get
                Return ResourceManager.GetString("Description", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DescriptionItemBalance() As String
            Get
                Return ResourceManager.GetString("DescriptionItemBalance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DesplayScreenActivity() As String
            Get
                Return ResourceManager.GetString("DesplayScreenActivity", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Detail() As String
            Get
                Return ResourceManager.GetString("Detail", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Details() As String
            Get
                Return ResourceManager.GetString("Details", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DetailsGroup() As String
            Get
                Return ResourceManager.GetString("DetailsGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DetailsItemNo() As String
            Get
                Return ResourceManager.GetString("DetailsItemNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DetLevel() As String
            Get
                Return ResourceManager.GetString("DetLevel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DifferenceCost() As String
            Get
                Return ResourceManager.GetString("DifferenceCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property differenceQuantity() As String
            Get
                Return ResourceManager.GetString("differenceQuantity", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiffVal() As String
            Get
                Return ResourceManager.GetString("DiffVal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DifQtyTotal() As String
            Get
                Return ResourceManager.GetString("DifQtyTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DigitNoItemCode() As String
            Get
                Return ResourceManager.GetString("DigitNoItemCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DirectKey() As String
            Get
                Return ResourceManager.GetString("DirectKey", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Disc() As String
            Get
                Return ResourceManager.GetString("Disc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscInv() As String
            Get
                Return ResourceManager.GetString("DiscInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscOn() As String
            Get
                Return ResourceManager.GetString("DiscOn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Discount() As String
            Get
                Return ResourceManager.GetString("Discount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscountComboPass() As String
            Get
                Return ResourceManager.GetString("DiscountComboPass", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscountGift() As String
            Get
                Return ResourceManager.GetString("DiscountGift", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscountGV() As String
            Get
                Return ResourceManager.GetString("DiscountGV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscountOnCombo() As String
            Get
                Return ResourceManager.GetString("DiscountOnCombo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscountPer() As String
            Get
                Return ResourceManager.GetString("DiscountPer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscountPer11() As String
            Get
                Return ResourceManager.GetString("DiscountPer11", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscountTax() As String
            Get
                Return ResourceManager.GetString("DiscountTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscountValue() As String
            Get
                Return ResourceManager.GetString("DiscountValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscountVGV() As String
            Get
                Return ResourceManager.GetString("DiscountVGV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscPer() As String
            Get
                Return ResourceManager.GetString("DiscPer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DISCUNTTOTAL() As String
            Get
                Return ResourceManager.GetString("DISCUNTTOTAL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DISCUNTTOTAL1() As String
            Get
                Return ResourceManager.GetString("DISCUNTTOTAL1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiscValue() As String
            Get
                Return ResourceManager.GetString("DiscValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DisplayCashCountScreen() As String
            Get
                Return ResourceManager.GetString("DisplayCashCountScreen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DisplayComSize() As String
            Get
                Return ResourceManager.GetString("DisplayComSize", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DisplayScreen() As String
            Get
                Return ResourceManager.GetString("DisplayScreen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DisplayScreenCom() As String
            Get
                Return ResourceManager.GetString("DisplayScreenCom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DisplaySetting() As String
            Get
                Return ResourceManager.GetString("DisplaySetting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Distribut() As String
            Get
                Return ResourceManager.GetString("Distribut", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Division() As String
            Get
                Return ResourceManager.GetString("Division", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Done() As String
            Get
                Return ResourceManager.GetString("Done", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Dot() As String
            Get
                Return ResourceManager.GetString("Dot", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property dot1() As String
            Get
                Return ResourceManager.GetString("dot1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DoubleZero() As String
            Get
                Return ResourceManager.GetString("DoubleZero", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DrawerInterface() As String
            Get
                Return ResourceManager.GetString("DrawerInterface", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Driver() As String
            Get
                Return ResourceManager.GetString("Driver", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Driver1() As String
            Get
                Return ResourceManager.GetString("Driver1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DriverLeft() As String
            Get
                Return ResourceManager.GetString("DriverLeft", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DriverName() As String
            Get
                Return ResourceManager.GetString("DriverName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DriverNameD() As String
            Get
                Return ResourceManager.GetString("DriverNameD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DriverNm() As String
            Get
                Return ResourceManager.GetString("DriverNm", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DriverNn() As String
            Get
                Return ResourceManager.GetString("DriverNn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property E1() As String
            Get
                Return ResourceManager.GetString("E1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EBT() As String
            Get
                Return ResourceManager.GetString("EBT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EDesc() As String
            Get
                Return ResourceManager.GetString("EDesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EDesc1() As String
            Get
                Return ResourceManager.GetString("EDesc1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Edit() As String
            Get
                Return ResourceManager.GetString("Edit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EditPriceByCost() As String
            Get
                Return ResourceManager.GetString("EditPriceByCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EditStartBalance() As String
            Get
                Return ResourceManager.GetString("EditStartBalance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Eight() As String
            Get
                Return ResourceManager.GetString("Eight", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Email() As String
            Get
                Return ResourceManager.GetString("Email", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EmpDaly() As String
            Get
                Return ResourceManager.GetString("EmpDaly", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EmpGroup() As String
            Get
                Return ResourceManager.GetString("EmpGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Employee() As String
            Get
                Return ResourceManager.GetString("Employee", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EmployeeName() As String
            Get
                Return ResourceManager.GetString("EmployeeName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EmpName() As String
            Get
                Return ResourceManager.GetString("EmpName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EmpNo() As String
            Get
                Return ResourceManager.GetString("EmpNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EmpStatus() As String
            Get
                Return ResourceManager.GetString("EmpStatus", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EmpType() As String
            Get
                Return ResourceManager.GetString("EmpType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnBankName() As String
            Get
                Return ResourceManager.GetString("EnBankName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnBranchName() As String
            Get
                Return ResourceManager.GetString("EnBranchName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnCatName() As String
            Get
                Return ResourceManager.GetString("EnCatName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnCompanyName() As String
            Get
                Return ResourceManager.GetString("EnCompanyName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EndContract() As String
            Get
                Return ResourceManager.GetString("EndContract", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EndDate() As String
            Get
                Return ResourceManager.GetString("EndDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EndDateMaintanance() As String
            Get
                Return ResourceManager.GetString("EndDateMaintanance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EndDiscount() As String
            Get
                Return ResourceManager.GetString("EndDiscount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnDiscGroup() As String
            Get
                Return ResourceManager.GetString("EnDiscGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EndShift() As String
            Get
                Return ResourceManager.GetString("EndShift", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EndTime() As String
            Get
                Return ResourceManager.GetString("EndTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EngineConveyor() As String
            Get
                Return ResourceManager.GetString("EngineConveyor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnginePower() As String
            Get
                Return ResourceManager.GetString("EnginePower", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnglishCurrencyName() As String
            Get
                Return ResourceManager.GetString("EnglishCurrencyName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnglishName() As String
            Get
                Return ResourceManager.GetString("EnglishName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnglishPluralCurrencyPartName() As String
            Get
                Return ResourceManager.GetString("EnglishPluralCurrencyPartName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnItemDesc() As String
            Get
                Return ResourceManager.GetString("EnItemDesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnName() As String
            Get
                Return ResourceManager.GetString("EnName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnSubName() As String
            Get
                Return ResourceManager.GetString("EnSubName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Enter() As String
            Get
                Return ResourceManager.GetString("Enter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnterCardManual() As String
            Get
                Return ResourceManager.GetString("EnterCardManual", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnterDBName() As String
            Get
                Return ResourceManager.GetString("EnterDBName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnterPrice() As String
            Get
                Return ResourceManager.GetString("EnterPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnterSerial() As String
            Get
                Return ResourceManager.GetString("EnterSerial", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Entertwodigitsforyear() As String
            Get
                Return ResourceManager.GetString("Entertwodigitsforyear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EntryDate() As String
            Get
                Return ResourceManager.GetString("EntryDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EntryName() As String
            Get
                Return ResourceManager.GetString("EntryName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EntryPrice() As String
            Get
                Return ResourceManager.GetString("EntryPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EntryScreen() As String
            Get
                Return ResourceManager.GetString("EntryScreen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnUnitDesc() As String
            Get
                Return ResourceManager.GetString("EnUnitDesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Equal() As String
            Get
                Return ResourceManager.GetString("Equal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorConn() As String
            Get
                Return ResourceManager.GetString("ErrorConn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EtlafAllInvoiceWS() As String
            Get
                Return ResourceManager.GetString("EtlafAllInvoiceWS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EtlafCasherName() As String
            Get
                Return ResourceManager.GetString("EtlafCasherName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EtlafCountItems() As String
            Get
                Return ResourceManager.GetString("EtlafCountItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EtlafFromDate() As String
            Get
                Return ResourceManager.GetString("EtlafFromDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EtlafItemName() As String
            Get
                Return ResourceManager.GetString("EtlafItemName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EtlafOrderType() As String
            Get
                Return ResourceManager.GetString("EtlafOrderType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EtlafpointName() As String
            Get
                Return ResourceManager.GetString("EtlafpointName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EtlafPrintReport() As String
            Get
                Return ResourceManager.GetString("EtlafPrintReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EtlafSalesCat() As String
            Get
                Return ResourceManager.GetString("EtlafSalesCat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EtlafTaxPer() As String
            Get
                Return ResourceManager.GetString("EtlafTaxPer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EtlafToDate() As String
            Get
                Return ResourceManager.GetString("EtlafToDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Excel() As String
            Get
                Return ResourceManager.GetString("Excel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExchangeCurrency() As String
            Get
                Return ResourceManager.GetString("ExchangeCurrency", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Exist() As String
            Get
                Return ResourceManager.GetString("Exist", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Exit1() As String
            Get
                Return ResourceManager.GetString("Exit1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExitCards() As String
            Get
                Return ResourceManager.GetString("ExitCards", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExitDriver() As String
            Get
                Return ResourceManager.GetString("ExitDriver", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExitFromSalesScreen() As String
            Get
                Return ResourceManager.GetString("ExitFromSalesScreen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EXP() As String
            Get
                Return ResourceManager.GetString("EXP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpAccType() As String
            Get
                Return ResourceManager.GetString("ExpAccType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpAct() As String
            Get
                Return ResourceManager.GetString("ExpAct", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpairyDate() As String
            Get
                Return ResourceManager.GetString("ExpairyDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpDate() As String
            Get
                Return ResourceManager.GetString("ExpDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Expenses() As String
            Get
                Return ResourceManager.GetString("Expenses", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpenseType() As String
            Get
                Return ResourceManager.GetString("ExpenseType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpEType() As String
            Get
                Return ResourceManager.GetString("ExpEType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpiaryDateRep() As String
            Get
                Return ResourceManager.GetString("ExpiaryDateRep", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpirationDate() As String
            Get
                Return ResourceManager.GetString("ExpirationDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpireDate() As String
            Get
                Return ResourceManager.GetString("ExpireDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Expiry() As String
            Get
                Return ResourceManager.GetString("Expiry", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpiryDate() As String
            Get
                Return ResourceManager.GetString("ExpiryDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpNo() As String
            Get
                Return ResourceManager.GetString("ExpNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExportByDate() As String
            Get
                Return ResourceManager.GetString("ExportByDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExportFile() As String
            Get
                Return ResourceManager.GetString("ExportFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExportFileSetting() As String
            Get
                Return ResourceManager.GetString("ExportFileSetting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExportItems() As String
            Get
                Return ResourceManager.GetString("ExportItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExportPlace() As String
            Get
                Return ResourceManager.GetString("ExportPlace", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExportTo() As String
            Get
                Return ResourceManager.GetString("ExportTo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExportToExcel() As String
            Get
                Return ResourceManager.GetString("ExportToExcel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExportToExcel2() As String
            Get
                Return ResourceManager.GetString("ExportToExcel2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpType() As String
            Get
                Return ResourceManager.GetString("ExpType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpValue() As String
            Get
                Return ResourceManager.GetString("ExpValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExternalSup() As String
            Get
                Return ResourceManager.GetString("ExternalSup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Exxpiarydate() As String
            Get
                Return ResourceManager.GetString("Exxpiarydate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property f() As String
            Get
                Return ResourceManager.GetString("f", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FamilyCombo() As String
            Get
                Return ResourceManager.GetString("FamilyCombo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Fax() As String
            Get
                Return ResourceManager.GetString("Fax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FaxNo() As String
            Get
                Return ResourceManager.GetString("FaxNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property File() As String
            Get
                Return ResourceManager.GetString("File", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FileLocation() As String
            Get
                Return ResourceManager.GetString("FileLocation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FileName() As String
            Get
                Return ResourceManager.GetString("FileName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Fils() As String
            Get
                Return ResourceManager.GetString("Fils", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Filter() As String
            Get
                Return ResourceManager.GetString("Filter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FinishSetup() As String
            Get
                Return ResourceManager.GetString("FinishSetup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FirstCost() As String
            Get
                Return ResourceManager.GetString("FirstCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FirstInvoice() As String
            Get
                Return ResourceManager.GetString("FirstInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FirstName() As String
            Get
                Return ResourceManager.GetString("FirstName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FirstNo() As String
            Get
                Return ResourceManager.GetString("FirstNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FirstPayDate() As String
            Get
                Return ResourceManager.GetString("FirstPayDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FirstPayValue() As String
            Get
                Return ResourceManager.GetString("FirstPayValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FirstUser() As String
            Get
                Return ResourceManager.GetString("FirstUser", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Five() As String
            Get
                Return ResourceManager.GetString("Five", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FixedPrice() As String
            Get
                Return ResourceManager.GetString("FixedPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FixPurchase() As String
            Get
                Return ResourceManager.GetString("FixPurchase", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FlavCode() As String
            Get
                Return ResourceManager.GetString("FlavCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FlaverTaxPercentage() As String
            Get
                Return ResourceManager.GetString("FlaverTaxPercentage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FlavImage() As String
            Get
                Return ResourceManager.GetString("FlavImage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FlavName() As String
            Get
                Return ResourceManager.GetString("FlavName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FlavOfferValue() As String
            Get
                Return ResourceManager.GetString("FlavOfferValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FlavorButtonPic() As String
            Get
                Return ResourceManager.GetString("FlavorButtonPic", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Flavors() As String
            Get
                Return ResourceManager.GetString("Flavors", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FlavorScreen() As String
            Get
                Return ResourceManager.GetString("FlavorScreen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FlavPrice() As String
            Get
                Return ResourceManager.GetString("FlavPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FlavValue() As String
            Get
                Return ResourceManager.GetString("FlavValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FoodStamp() As String
            Get
                Return ResourceManager.GetString("FoodStamp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ForColor4() As String
            Get
                Return ResourceManager.GetString("ForColor4", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
