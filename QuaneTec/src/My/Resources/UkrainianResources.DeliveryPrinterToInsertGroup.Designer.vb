Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module UkrainianResources

        Friend ReadOnly Property DeliveryPrinter() As String
            Get
                Return ResourceManager.GetString("DeliveryPrinter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeliveryReport() As String
            Get
                Return ResourceManager.GetString("DeliveryReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeliveryValue() As String
            Get
                Return ResourceManager.GetString("DeliveryValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DelManual() As String
            Get
                Return ResourceManager.GetString("DelManual", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DelOldQty() As String
            Get
                Return ResourceManager.GetString("DelOldQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DelSerach() As String
            Get
                Return ResourceManager.GetString("DelSerach", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DelToDate() As String
            Get
                Return ResourceManager.GetString("DelToDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Deposite() As String
            Get
                Return ResourceManager.GetString("Deposite", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DepositReport() As String
            Get
                Return ResourceManager.GetString("DepositReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Desc() As String
            Get
                Return ResourceManager.GetString("Desc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DescAr() As String
            Get
                Return ResourceManager.GetString("DescAr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DescEn() As String
            Get
                Return ResourceManager.GetString("DescEn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Description() As String
            Get
                Return ResourceManager.GetString("Description", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DescriptionEn() As String
            Get
                Return ResourceManager.GetString("DescriptionEn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DescriptionItemBalance() As String
            Get
                Return ResourceManager.GetString("DescriptionItemBalance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DesplayScreenActivity() As String
            Get
                Return ResourceManager.GetString("DesplayScreenActivity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Detail() As String
            Get
                Return ResourceManager.GetString("Detail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Details() As String
            Get
                Return ResourceManager.GetString("Details", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DetailsGroup() As String
            Get
                Return ResourceManager.GetString("DetailsGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DetailsItemNo() As String
            Get
                Return ResourceManager.GetString("DetailsItemNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DetLevel() As String
            Get
                Return ResourceManager.GetString("DetLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DifferenceCost() As String
            Get
                Return ResourceManager.GetString("DifferenceCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property differenceQuantity() As String
            Get
                Return ResourceManager.GetString("differenceQuantity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiffVal() As String
            Get
                Return ResourceManager.GetString("DiffVal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DifQtyTotal() As String
            Get
                Return ResourceManager.GetString("DifQtyTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DigitNoItemCode() As String
            Get
                Return ResourceManager.GetString("DigitNoItemCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DirectKey() As String
            Get
                Return ResourceManager.GetString("DirectKey", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Disc() As String
            Get
                Return ResourceManager.GetString("Disc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscInv() As String
            Get
                Return ResourceManager.GetString("DiscInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscOn() As String
            Get
                Return ResourceManager.GetString("DiscOn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Discount() As String
            Get
                Return ResourceManager.GetString("Discount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscountComboPass() As String
            Get
                Return ResourceManager.GetString("DiscountComboPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscountGift() As String
            Get
                Return ResourceManager.GetString("DiscountGift", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscountGV() As String
            Get
                Return ResourceManager.GetString("DiscountGV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscountOnCombo() As String
            Get
                Return ResourceManager.GetString("DiscountOnCombo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscountPer() As String
            Get
                Return ResourceManager.GetString("DiscountPer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscountPer11() As String
            Get
                Return ResourceManager.GetString("DiscountPer11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscountTax() As String
            Get
                Return ResourceManager.GetString("DiscountTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscountValue() As String
            Get
                Return ResourceManager.GetString("DiscountValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscountVGV() As String
            Get
                Return ResourceManager.GetString("DiscountVGV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscPer() As String
            Get
                Return ResourceManager.GetString("DiscPer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DISCUNTTOTAL() As String
            Get
                Return ResourceManager.GetString("DISCUNTTOTAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DISCUNTTOTAL1() As String
            Get
                Return ResourceManager.GetString("DISCUNTTOTAL1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscValue() As String
            Get
                Return ResourceManager.GetString("DiscValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DisplayCashCountScreen() As String
            Get
                Return ResourceManager.GetString("DisplayCashCountScreen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DisplayComSize() As String
            Get
                Return ResourceManager.GetString("DisplayComSize", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DisplayScreen() As String
            Get
                Return ResourceManager.GetString("DisplayScreen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DisplayScreenCom() As String
            Get
                Return ResourceManager.GetString("DisplayScreenCom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DisplaySetting() As String
            Get
                Return ResourceManager.GetString("DisplaySetting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Distribut() As String
            Get
                Return ResourceManager.GetString("Distribut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Done() As String
            Get
                Return ResourceManager.GetString("Done", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DrawerInterface() As String
            Get
                Return ResourceManager.GetString("DrawerInterface", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Driver() As String
            Get
                Return ResourceManager.GetString("Driver", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Driver1() As String
            Get
                Return ResourceManager.GetString("Driver1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DriverNm() As String
            Get
                Return ResourceManager.GetString("DriverNm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EDesc() As String
            Get
                Return ResourceManager.GetString("EDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EDesc1() As String
            Get
                Return ResourceManager.GetString("EDesc1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Edit() As String
            Get
                Return ResourceManager.GetString("Edit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EditPriceByCost() As String
            Get
                Return ResourceManager.GetString("EditPriceByCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Eight() As String
            Get
                Return ResourceManager.GetString("Eight", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Email() As String
            Get
                Return ResourceManager.GetString("Email", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EmpDaly() As String
            Get
                Return ResourceManager.GetString("EmpDaly", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EmpGroup() As String
            Get
                Return ResourceManager.GetString("EmpGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Employee() As String
            Get
                Return ResourceManager.GetString("Employee", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EmployeeName() As String
            Get
                Return ResourceManager.GetString("EmployeeName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EmpName() As String
            Get
                Return ResourceManager.GetString("EmpName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EmpNo() As String
            Get
                Return ResourceManager.GetString("EmpNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EmpStatus() As String
            Get
                Return ResourceManager.GetString("EmpStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EmpType() As String
            Get
                Return ResourceManager.GetString("EmpType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnBankName() As String
            Get
                Return ResourceManager.GetString("EnBankName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnBranchName() As String
            Get
                Return ResourceManager.GetString("EnBranchName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnCatName() As String
            Get
                Return ResourceManager.GetString("EnCatName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnCompanyName() As String
            Get
                Return ResourceManager.GetString("EnCompanyName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EndContract() As String
            Get
                Return ResourceManager.GetString("EndContract", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EndDate() As String
            Get
                Return ResourceManager.GetString("EndDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EndDateMaintanance() As String
            Get
                Return ResourceManager.GetString("EndDateMaintanance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EndDiscount() As String
            Get
                Return ResourceManager.GetString("EndDiscount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnDiscGroup() As String
            Get
                Return ResourceManager.GetString("EnDiscGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EndShift() As String
            Get
                Return ResourceManager.GetString("EndShift", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EndTime() As String
            Get
                Return ResourceManager.GetString("EndTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EngineConveyor() As String
            Get
                Return ResourceManager.GetString("EngineConveyor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnginePower() As String
            Get
                Return ResourceManager.GetString("EnginePower", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnglishCurrencyName() As String
            Get
                Return ResourceManager.GetString("EnglishCurrencyName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnglishName() As String
            Get
                Return ResourceManager.GetString("EnglishName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnglishPluralCurrencyPartName() As String
            Get
                Return ResourceManager.GetString("EnglishPluralCurrencyPartName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnItemDesc() As String
            Get
                Return ResourceManager.GetString("EnItemDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnName() As String
            Get
                Return ResourceManager.GetString("EnName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnSubName() As String
            Get
                Return ResourceManager.GetString("EnSubName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnterCardManual() As String
            Get
                Return ResourceManager.GetString("EnterCardManual", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnterPrice() As String
            Get
                Return ResourceManager.GetString("EnterPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnterSerial() As String
            Get
                Return ResourceManager.GetString("EnterSerial", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Entertwodigitsforyear() As String
            Get
                Return ResourceManager.GetString("Entertwodigitsforyear", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EntryDate() As String
            Get
                Return ResourceManager.GetString("EntryDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EntryName() As String
            Get
                Return ResourceManager.GetString("EntryName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EntryPrice() As String
            Get
                Return ResourceManager.GetString("EntryPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EntryScreen() As String
            Get
                Return ResourceManager.GetString("EntryScreen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EnUnitDesc() As String
            Get
                Return ResourceManager.GetString("EnUnitDesc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Equal() As String
            Get
                Return ResourceManager.GetString("Equal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrorConn() As String
            Get
                Return ResourceManager.GetString("ErrorConn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EtlafAllInvoiceWS() As String
            Get
                Return ResourceManager.GetString("EtlafAllInvoiceWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EtlafCasherName() As String
            Get
                Return ResourceManager.GetString("EtlafCasherName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EtlafCountItems() As String
            Get
                Return ResourceManager.GetString("EtlafCountItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EtlafFromDate() As String
            Get
                Return ResourceManager.GetString("EtlafFromDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EtlafItemName() As String
            Get
                Return ResourceManager.GetString("EtlafItemName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EtlafOrderType() As String
            Get
                Return ResourceManager.GetString("EtlafOrderType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EtlafpointName() As String
            Get
                Return ResourceManager.GetString("EtlafpointName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EtlafPrintReport() As String
            Get
                Return ResourceManager.GetString("EtlafPrintReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EtlafSalesCat() As String
            Get
                Return ResourceManager.GetString("EtlafSalesCat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EtlafTaxPer() As String
            Get
                Return ResourceManager.GetString("EtlafTaxPer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EtlafToDate() As String
            Get
                Return ResourceManager.GetString("EtlafToDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Excel() As String
            Get
                Return ResourceManager.GetString("Excel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExchangeCurrency() As String
            Get
                Return ResourceManager.GetString("ExchangeCurrency", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exist() As String
            Get
                Return ResourceManager.GetString("Exist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exit1() As String
            Get
                Return ResourceManager.GetString("Exit1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExitDriver() As String
            Get
                Return ResourceManager.GetString("ExitDriver", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExitFromSalesScreen() As String
            Get
                Return ResourceManager.GetString("ExitFromSalesScreen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExoprtSalesToExcel() As String
            Get
                Return ResourceManager.GetString("ExoprtSalesToExcel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpAccType() As String
            Get
                Return ResourceManager.GetString("ExpAccType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpAct() As String
            Get
                Return ResourceManager.GetString("ExpAct", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpairyDate() As String
            Get
                Return ResourceManager.GetString("ExpairyDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpDate() As String
            Get
                Return ResourceManager.GetString("ExpDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Expenses() As String
            Get
                Return ResourceManager.GetString("Expenses", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpenseType() As String
            Get
                Return ResourceManager.GetString("ExpenseType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpEType() As String
            Get
                Return ResourceManager.GetString("ExpEType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpiaryDateRep() As String
            Get
                Return ResourceManager.GetString("ExpiaryDateRep", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpirationDate() As String
            Get
                Return ResourceManager.GetString("ExpirationDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpireDate() As String
            Get
                Return ResourceManager.GetString("ExpireDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Expiry() As String
            Get
                Return ResourceManager.GetString("Expiry", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpiryDate() As String
            Get
                Return ResourceManager.GetString("ExpiryDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpNo() As String
            Get
                Return ResourceManager.GetString("ExpNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExportByDate() As String
            Get
                Return ResourceManager.GetString("ExportByDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExportFile() As String
            Get
                Return ResourceManager.GetString("ExportFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExportFileSetting() As String
            Get
                Return ResourceManager.GetString("ExportFileSetting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExportItems() As String
            Get
                Return ResourceManager.GetString("ExportItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExportPlace() As String
            Get
                Return ResourceManager.GetString("ExportPlace", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExportTo() As String
            Get
                Return ResourceManager.GetString("ExportTo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExportToExcel() As String
            Get
                Return ResourceManager.GetString("ExportToExcel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExportToExcel2() As String
            Get
                Return ResourceManager.GetString("ExportToExcel2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpType() As String
            Get
                Return ResourceManager.GetString("ExpType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpValue() As String
            Get
                Return ResourceManager.GetString("ExpValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExternalSup() As String
            Get
                Return ResourceManager.GetString("ExternalSup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exxpiarydate() As String
            Get
                Return ResourceManager.GetString("Exxpiarydate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FamilyCombo() As String
            Get
                Return ResourceManager.GetString("FamilyCombo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FaxNo() As String
            Get
                Return ResourceManager.GetString("FaxNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property File() As String
            Get
                Return ResourceManager.GetString("File", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileLocation() As String
            Get
                Return ResourceManager.GetString("FileLocation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileName() As String
            Get
                Return ResourceManager.GetString("FileName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Fils() As String
            Get
                Return ResourceManager.GetString("Fils", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinishSetup() As String
            Get
                Return ResourceManager.GetString("FinishSetup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FirstCost() As String
            Get
                Return ResourceManager.GetString("FirstCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FirstInvoice() As String
            Get
                Return ResourceManager.GetString("FirstInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FirstNo() As String
            Get
                Return ResourceManager.GetString("FirstNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FirstPayDate() As String
            Get
                Return ResourceManager.GetString("FirstPayDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FirstPayValue() As String
            Get
                Return ResourceManager.GetString("FirstPayValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FirstUser() As String
            Get
                Return ResourceManager.GetString("FirstUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Five() As String
            Get
                Return ResourceManager.GetString("Five", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FixedPrice() As String
            Get
                Return ResourceManager.GetString("FixedPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlavCode() As String
            Get
                Return ResourceManager.GetString("FlavCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlaverTaxPercentage() As String
            Get
                Return ResourceManager.GetString("FlaverTaxPercentage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlavImage() As String
            Get
                Return ResourceManager.GetString("FlavImage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlavName() As String
            Get
                Return ResourceManager.GetString("FlavName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlavOfferValue() As String
            Get
                Return ResourceManager.GetString("FlavOfferValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlavorButtonPic() As String
            Get
                Return ResourceManager.GetString("FlavorButtonPic", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Flavors() As String
            Get
                Return ResourceManager.GetString("Flavors", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlavorScreen() As String
            Get
                Return ResourceManager.GetString("FlavorScreen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlavPrice() As String
            Get
                Return ResourceManager.GetString("FlavPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlavValue() As String
            Get
                Return ResourceManager.GetString("FlavValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ForColor4() As String
            Get
                Return ResourceManager.GetString("ForColor4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ForeColor3() As String
            Get
                Return ResourceManager.GetString("ForeColor3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ForeColor6() As String
            Get
                Return ResourceManager.GetString("ForeColor6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormatBarcode() As String
            Get
                Return ResourceManager.GetString("FormatBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Four() As String
            Get
                Return ResourceManager.GetString("Four", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Free() As String
            Get
                Return ResourceManager.GetString("Free", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Friday() As String
            Get
                Return ResourceManager.GetString("Friday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property From() As String
            Get
                Return ResourceManager.GetString("From", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromBigUnit() As String
            Get
                Return ResourceManager.GetString("FromBigUnit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Fromcash() As String
            Get
                Return ResourceManager.GetString("Fromcash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromDate() As String
            Get
                Return ResourceManager.GetString("FromDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromDate1() As String
            Get
                Return ResourceManager.GetString("FromDate1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromDate2() As String
            Get
                Return ResourceManager.GetString("FromDate2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromDisc() As String
            Get
                Return ResourceManager.GetString("FromDisc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromGroup() As String
            Get
                Return ResourceManager.GetString("FromGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromHour() As String
            Get
                Return ResourceManager.GetString("FromHour", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromHour2() As String
            Get
                Return ResourceManager.GetString("FromHour2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromHour3() As String
            Get
                Return ResourceManager.GetString("FromHour3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromItems() As String
            Get
                Return ResourceManager.GetString("FromItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromNo() As String
            Get
                Return ResourceManager.GetString("FromNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromPoint() As String
            Get
                Return ResourceManager.GetString("FromPoint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromPurchaseInv() As String
            Get
                Return ResourceManager.GetString("FromPurchaseInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromS() As String
            Get
                Return ResourceManager.GetString("FromS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromSmalUnit() As String
            Get
                Return ResourceManager.GetString("FromSmalUnit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromStore() As String
            Get
                Return ResourceManager.GetString("FromStore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromTime() As String
            Get
                Return ResourceManager.GetString("FromTime", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromTotal() As String
            Get
                Return ResourceManager.GetString("FromTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FtpPWD() As String
            Get
                Return ResourceManager.GetString("FtpPWD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FtpUserName() As String
            Get
                Return ResourceManager.GetString("FtpUserName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FullName() As String
            Get
                Return ResourceManager.GetString("FullName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FullSearch() As String
            Get
                Return ResourceManager.GetString("FullSearch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GeneralSetting() As String
            Get
                Return ResourceManager.GetString("GeneralSetting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Generate() As String
            Get
                Return ResourceManager.GetString("Generate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GetBackup() As String
            Get
                Return ResourceManager.GetString("GetBackup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GetSelected() As String
            Get
                Return ResourceManager.GetString("GetSelected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GetServer() As String
            Get
                Return ResourceManager.GetString("GetServer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Gift() As String
            Get
                Return ResourceManager.GetString("Gift", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GiftBarcode() As String
            Get
                Return ResourceManager.GetString("GiftBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GiftCard() As String
            Get
                Return ResourceManager.GetString("GiftCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GiftIfConditionTrue() As String
            Get
                Return ResourceManager.GetString("GiftIfConditionTrue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GiftValue() As String
            Get
                Return ResourceManager.GetString("GiftValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GiftVoucher() As String
            Get
                Return ResourceManager.GetString("GiftVoucher", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GiftVoucher1() As String
            Get
                Return ResourceManager.GetString("GiftVoucher1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property giftvoucherExpiry() As String
            Get
                Return ResourceManager.GetString("giftvoucherExpiry", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GridDate() As String
            Get
                Return ResourceManager.GetString("GridDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Group() As String
            Get
                Return ResourceManager.GetString("Group", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property group_sales() As String
            Get
                Return ResourceManager.GetString("group sales", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Group1() As String
            Get
                Return ResourceManager.GetString("Group1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroupCase() As String
            Get
                Return ResourceManager.GetString("GroupCase", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroupColumes() As String
            Get
                Return ResourceManager.GetString("GroupColumes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroupDisc() As String
            Get
                Return ResourceManager.GetString("GroupDisc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroupImg() As String
            Get
                Return ResourceManager.GetString("GroupImg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroupName() As String
            Get
                Return ResourceManager.GetString("GroupName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroupNameAr() As String
            Get
                Return ResourceManager.GetString("GroupNameAr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroupNameEn() As String
            Get
                Return ResourceManager.GetString("GroupNameEn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroupNo() As String
            Get
                Return ResourceManager.GetString("GroupNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Groups() As String
            Get
                Return ResourceManager.GetString("Groups", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GruopNo() As String
            Get
                Return ResourceManager.GetString("GruopNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Half() As String
            Get
                Return ResourceManager.GetString("Half", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HalfQuarter() As String
            Get
                Return ResourceManager.GetString("HalfQuarter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HeaderName() As String
            Get
                Return ResourceManager.GetString("HeaderName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HeadRptBottom() As String
            Get
                Return ResourceManager.GetString("HeadRptBottom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HeadRptTop() As String
            Get
                Return ResourceManager.GetString("HeadRptTop", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HeightCost() As String
            Get
                Return ResourceManager.GetString("HeightCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HideCurrQtyAndDiff() As String
            Get
                Return ResourceManager.GetString("HideCurrQtyAndDiff", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HideFirstRow() As String
            Get
                Return ResourceManager.GetString("HideFirstRow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Hint() As String
            Get
                Return ResourceManager.GetString("Hint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property hintPwd() As String
            Get
                Return ResourceManager.GetString("hintPwd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HireDate() As String
            Get
                Return ResourceManager.GetString("HireDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Hold() As String
            Get
                Return ResourceManager.GetString("Hold", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HoldNo() As String
            Get
                Return ResourceManager.GetString("HoldNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Hour() As String
            Get
                Return ResourceManager.GetString("Hour", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ID() As String
            Get
                Return ResourceManager.GetString("ID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImageName() As String
            Get
                Return ResourceManager.GetString("ImageName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImagePath() As String
            Get
                Return ResourceManager.GetString("ImagePath", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImageScreenShow() As String
            Get
                Return ResourceManager.GetString("ImageScreenShow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImgSize() As String
            Get
                Return ResourceManager.GetString("ImgSize", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Import() As String
            Get
                Return ResourceManager.GetString("Import", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportByDay() As String
            Get
                Return ResourceManager.GetString("ImportByDay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportFromExcel() As String
            Get
                Return ResourceManager.GetString("ImportFromExcel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImprtFromExcel() As String
            Get
                Return ResourceManager.GetString("ImprtFromExcel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InAccount() As String
            Get
                Return ResourceManager.GetString("InAccount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InActive() As String
            Get
                Return ResourceManager.GetString("InActive", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Index() As String
            Get
                Return ResourceManager.GetString("Index", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InfoLabel() As String
            Get
                Return ResourceManager.GetString("InfoLabel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InGeneral() As String
            Get
                Return ResourceManager.GetString("InGeneral", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InserItem() As String
            Get
                Return ResourceManager.GetString("InserItem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Insert() As String
            Get
                Return ResourceManager.GetString("Insert", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Insert1() As String
            Get
                Return ResourceManager.GetString("Insert1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InsertCond() As String
            Get
                Return ResourceManager.GetString("InsertCond", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InsertCondition() As String
            Get
                Return ResourceManager.GetString("InsertCondition", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InsertGroup() As String
            Get
                Return ResourceManager.GetString("InsertGroup", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
