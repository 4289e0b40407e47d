Namespace My.Resources
Partial Friend Class TurkishResources

    Friend Shared ReadOnly Property ForeColor3() As String
        Get
            Return ResourceManager.GetString("ForeColor3", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ForeColor6() As String
        Get
            Return ResourceManager.GetString("ForeColor6", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FormatBarcode() As String
        Get
            Return ResourceManager.GetString("FormatBarcode", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Four() As String
        Get
            Return ResourceManager.GetString("Four", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Free() As String
        Get
            Return ResourceManager.GetString("Free", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Friday() As String
        Get
            Return ResourceManager.GetString("Friday", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property From() As String
        Get
            Return ResourceManager.GetString("From", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromBigUnit() As String
        Get
            Return ResourceManager.GetString("FromBigUnit", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Fromcash() As String
        Get
            Return ResourceManager.GetString("Fromcash", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromDate() As String
        Get
            Return ResourceManager.GetString("FromDate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromDate1() As String
        Get
            Return ResourceManager.GetString("FromDate1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromDate2() As String
        Get
            Return ResourceManager.GetString("FromDate2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromDisc() As String
        Get
            Return ResourceManager.GetString("FromDisc", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromGroup() As String
        Get
            Return ResourceManager.GetString("FromGroup", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromHour() As String
        Get
            Return ResourceManager.GetString("FromHour", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromHour2() As String
        Get
            Return ResourceManager.GetString("FromHour2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromHour3() As String
        Get
            Return ResourceManager.GetString("FromHour3", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromItems() As String
        Get
            Return ResourceManager.GetString("FromItems", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromNo() As String
        Get
            Return ResourceManager.GetString("FromNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromPoint() As String
        Get
            Return ResourceManager.GetString("FromPoint", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromPurchaseInv() As String
        Get
            Return ResourceManager.GetString("FromPurchaseInv", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromS() As String
        Get
            Return ResourceManager.GetString("FromS", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromSmalUnit() As String
        Get
            Return ResourceManager.GetString("FromSmalUnit", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromStore() As String
        Get
            Return ResourceManager.GetString("FromStore", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromTime() As String
        Get
            Return ResourceManager.GetString("FromTime", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FromTotal() As String
        Get
            Return ResourceManager.GetString("FromTotal", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FtpPWD() As String
        Get
            Return ResourceManager.GetString("FtpPWD", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FtpUserName() As String
        Get
            Return ResourceManager.GetString("FtpUserName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FullName() As String
        Get
            Return ResourceManager.GetString("FullName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FullSearch() As String
        Get
            Return ResourceManager.GetString("FullSearch", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property g() As String
        Get
            Return ResourceManager.GetString("g", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GeneralSetting() As String
        Get
            Return ResourceManager.GetString("GeneralSetting", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Generate() As String
        Get
            Return ResourceManager.GetString("Generate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GetBackup() As String
        Get
            Return ResourceManager.GetString("GetBackup", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GetSelected() As String
        Get
            Return ResourceManager.GetString("GetSelected", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GetServer() As String
        Get
            Return ResourceManager.GetString("GetServer", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Gift() As String
        Get
            Return ResourceManager.GetString("Gift", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GiftBarcode() As String
        Get
            Return ResourceManager.GetString("GiftBarcode", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GiftCard() As String
        Get
            Return ResourceManager.GetString("GiftCard", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GiftIfConditionTrue() As String
        Get
            Return ResourceManager.GetString("GiftIfConditionTrue", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GiftValue() As String
        Get
            Return ResourceManager.GetString("GiftValue", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GiftVoucher() As String
        Get
            Return ResourceManager.GetString("GiftVoucher", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GiftVoucher1() As String
        Get
            Return ResourceManager.GetString("GiftVoucher1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property giftvoucherExpiry() As String
        Get
            Return ResourceManager.GetString("giftvoucherExpiry", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GridDate() As String
        Get
            Return ResourceManager.GetString("GridDate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Group() As String
        Get
            Return ResourceManager.GetString("Group", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Group1() As String
        Get
            Return ResourceManager.GetString("Group1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GroupCase() As String
        Get
            Return ResourceManager.GetString("GroupCase", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GroupColumes() As String
        Get
            Return ResourceManager.GetString("GroupColumes", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GroupDisc() As String
        Get
            Return ResourceManager.GetString("GroupDisc", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GroupImg() As String
        Get
            Return ResourceManager.GetString("GroupImg", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GroupName() As String
        Get
            Return ResourceManager.GetString("GroupName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GroupNameAr() As String
        Get
            Return ResourceManager.GetString("GroupNameAr", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GroupNameEn() As String
        Get
            Return ResourceManager.GetString("GroupNameEn", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GroupNo() As String
        Get
            Return ResourceManager.GetString("GroupNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Groups() As String
        Get
            Return ResourceManager.GetString("Groups", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GroupSalesNew() As String
        Get
            Return ResourceManager.GetString("GroupSalesNew", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property GruopNo() As String
        Get
            Return ResourceManager.GetString("GruopNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property h() As String
        Get
            Return ResourceManager.GetString("h", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Half() As String
        Get
            Return ResourceManager.GetString("Half", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property HalfQuarter() As String
        Get
            Return ResourceManager.GetString("HalfQuarter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property HeaderName() As String
        Get
            Return ResourceManager.GetString("HeaderName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property HeadRptBottom() As String
        Get
            Return ResourceManager.GetString("HeadRptBottom", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property HeadRptTop() As String
        Get
            Return ResourceManager.GetString("HeadRptTop", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property HeightCost() As String
        Get
            Return ResourceManager.GetString("HeightCost", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property HideCurrQtyAndDiff() As String
        Get
            Return ResourceManager.GetString("HideCurrQtyAndDiff", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property HideFirstRow() As String
        Get
            Return ResourceManager.GetString("HideFirstRow", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Hint() As String
        Get
            Return ResourceManager.GetString("Hint", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property hintPwd() As String
        Get
            Return ResourceManager.GetString("hintPwd", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property HireDate() As String
        Get
            Return ResourceManager.GetString("HireDate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Hold() As String
        Get
            Return ResourceManager.GetString("Hold", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property HoldNo() As String
        Get
            Return ResourceManager.GetString("HoldNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Hour() As String
        Get
            Return ResourceManager.GetString("Hour", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property I() As String
        Get
            Return ResourceManager.GetString("I", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ID() As String
        Get
            Return ResourceManager.GetString("ID", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property [IL]() As String
        Get
            Return ResourceManager.GetString("IL", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ImageName() As String
        Get
            Return ResourceManager.GetString("ImageName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ImagePath() As String
        Get
            Return ResourceManager.GetString("ImagePath", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ImageScreenShow() As String
        Get
            Return ResourceManager.GetString("ImageScreenShow", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ImgSize() As String
        Get
            Return ResourceManager.GetString("ImgSize", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Import() As String
        Get
            Return ResourceManager.GetString("Import", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ImportByDay() As String
        Get
            Return ResourceManager.GetString("ImportByDay", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ImportFromExcel() As String
        Get
            Return ResourceManager.GetString("ImportFromExcel", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InAccount() As String
        Get
            Return ResourceManager.GetString("InAccount", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InActive() As String
        Get
            Return ResourceManager.GetString("InActive", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Index() As String
        Get
            Return ResourceManager.GetString("Index", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InfoLabel() As String
        Get
            Return ResourceManager.GetString("InfoLabel", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InGeneral() As String
        Get
            Return ResourceManager.GetString("InGeneral", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InserItem() As String
        Get
            Return ResourceManager.GetString("InserItem", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Insert() As String
        Get
            Return ResourceManager.GetString("Insert", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Insert1() As String
        Get
            Return ResourceManager.GetString("Insert1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InsertCond() As String
        Get
            Return ResourceManager.GetString("InsertCond", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InsertCondition() As String
        Get
            Return ResourceManager.GetString("InsertCondition", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InsertGroup() As String
        Get
            Return ResourceManager.GetString("InsertGroup", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InsertInv() As String
        Get
            Return ResourceManager.GetString("InsertInv", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InsertInvoiceOrder() As String
        Get
            Return ResourceManager.GetString("InsertInvoiceOrder", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InsertItem() As String
        Get
            Return ResourceManager.GetString("InsertItem", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InsertProduct() As String
        Get
            Return ResourceManager.GetString("InsertProduct", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InsertProductGift() As String
        Get
            Return ResourceManager.GetString("InsertProductGift", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InstanceName() As String
        Get
            Return ResourceManager.GetString("InstanceName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Insurance() As String
        Get
            Return ResourceManager.GetString("Insurance", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InsuranceExp() As String
        Get
            Return ResourceManager.GetString("InsuranceExp", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvDate() As String
        Get
            Return ResourceManager.GetString("InvDate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Inventoryofallmaterials() As String
        Get
            Return ResourceManager.GetString("Inventoryofallmaterials", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InventorySave() As String
        Get
            Return ResourceManager.GetString("InventorySave", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InventoryUndo() As String
        Get
            Return ResourceManager.GetString("InventoryUndo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvNo() As String
        Get
            Return ResourceManager.GetString("InvNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvNumber() As String
        Get
            Return ResourceManager.GetString("InvNumber", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvoiceBack() As String
        Get
            Return ResourceManager.GetString("InvoiceBack", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvoiceLanguage() As String
        Get
            Return ResourceManager.GetString("InvoiceLanguage", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvoiceNo() As String
        Get
            Return ResourceManager.GetString("InvoiceNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvoiceNo11() As String
        Get
            Return ResourceManager.GetString("InvoiceNo11", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvoicePrinter() As String
        Get
            Return ResourceManager.GetString("InvoicePrinter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvoicePrintorder() As String
        Get
            Return ResourceManager.GetString("InvoicePrintorder", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Invoices() As String
        Get
            Return ResourceManager.GetString("Invoices", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvoiceStatus() As String
        Get
            Return ResourceManager.GetString("InvoiceStatus", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvoiceType() As String
        Get
            Return ResourceManager.GetString("InvoiceType", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvoiceValue() As String
        Get
            Return ResourceManager.GetString("InvoiceValue", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvPrintA4() As String
        Get
            Return ResourceManager.GetString("InvPrintA4", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvPurchNo() As String
        Get
            Return ResourceManager.GetString("InvPurchNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvSupNo() As String
        Get
            Return ResourceManager.GetString("InvSupNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvTime() As String
        Get
            Return ResourceManager.GetString("InvTime", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property InvValue() As String
        Get
            Return ResourceManager.GetString("InvValue", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property IpAddress() As String
        Get
            Return ResourceManager.GetString("IpAddress", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property [is1]() As String
        Get
            Return ResourceManager.GetString("is1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property IsActive() As String
        Get
            Return ResourceManager.GetString("IsActive", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property IsActiveSetUp() As String
        Get
            Return ResourceManager.GetString("IsActiveSetUp", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property IsBase() As String
        Get
            Return ResourceManager.GetString("IsBase", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property IsCombo() As String
        Get
            Return ResourceManager.GetString("IsCombo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property IsConnectedToPort() As String
        Get
            Return ResourceManager.GetString("IsConnectedToPort", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property IsConnectLight() As String
        Get
            Return ResourceManager.GetString("IsConnectLight", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property IsFamilyCombo() As String
        Get
            Return ResourceManager.GetString("IsFamilyCombo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property IsPerHour() As String
        Get
            Return ResourceManager.GetString("IsPerHour", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property IsPreHour() As String
        Get
            Return ResourceManager.GetString("IsPreHour", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property IsReplace() As String
        Get
            Return ResourceManager.GetString("IsReplace", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Isvisible() As String
        Get
            Return ResourceManager.GetString("Isvisible", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemBalance() As String
        Get
            Return ResourceManager.GetString("ItemBalance", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemBarcode() As String
        Get
            Return ResourceManager.GetString("ItemBarcode", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemCode() As String
        Get
            Return ResourceManager.GetString("ItemCode", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemCode1() As String
        Get
            Return ResourceManager.GetString("ItemCode1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemColor1() As String
        Get
            Return ResourceManager.GetString("ItemColor1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemCost() As String
        Get
            Return ResourceManager.GetString("ItemCost", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemCost1() As String
        Get
            Return ResourceManager.GetString("ItemCost1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemCount() As String
        Get
            Return ResourceManager.GetString("ItemCount", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemCountEBT() As String
        Get
            Return ResourceManager.GetString("ItemCountEBT", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemCountETB() As String
        Get
            Return ResourceManager.GetString("ItemCountETB", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemDesc() As String
        Get
            Return ResourceManager.GetString("ItemDesc", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemDescAr() As String
        Get
            Return ResourceManager.GetString("ItemDescAr", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemDescColor2() As String
        Get
            Return ResourceManager.GetString("ItemDescColor2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemDescEn() As String
        Get
            Return ResourceManager.GetString("ItemDescEn", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemName() As String
        Get
            Return ResourceManager.GetString("ItemName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemName1() As String
        Get
            Return ResourceManager.GetString("ItemName1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemName2() As String
        Get
            Return ResourceManager.GetString("ItemName2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemNameD() As String
        Get
            Return ResourceManager.GetString("ItemNameD", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemNameGV() As String
        Get
            Return ResourceManager.GetString("ItemNameGV", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemNo() As String
        Get
            Return ResourceManager.GetString("ItemNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemPrice() As String
        Get
            Return ResourceManager.GetString("ItemPrice", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemPriceColor2() As String
        Get
            Return ResourceManager.GetString("ItemPriceColor2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemPriceOffer() As String
        Get
            Return ResourceManager.GetString("ItemPriceOffer", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemSalePrice() As String
        Get
            Return ResourceManager.GetString("ItemSalePrice", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemsCount() As String
        Get
            Return ResourceManager.GetString("ItemsCount", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemSelectionTextColor2() As String
        Get
            Return ResourceManager.GetString("ItemSelectionTextColor2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemsFollow() As String
        Get
            Return ResourceManager.GetString("ItemsFollow", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemsNumber() As String
        Get
            Return ResourceManager.GetString("ItemsNumber", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemsTrans() As String
        Get
            Return ResourceManager.GetString("ItemsTrans", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemTaxPer() As String
        Get
            Return ResourceManager.GetString("ItemTaxPer", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItemTransactions() As String
        Get
            Return ResourceManager.GetString("ItemTransactions", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ItmBarcode() As String
        Get
            Return ResourceManager.GetString("ItmBarcode", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property j() As String
        Get
            Return ResourceManager.GetString("j", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Jard() As String
        Get
            Return ResourceManager.GetString("Jard", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardAllStore() As String
        Get
            Return ResourceManager.GetString("JardAllStore", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardBranch1() As String
        Get
            Return ResourceManager.GetString("JardBranch1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardBranch2() As String
        Get
            Return ResourceManager.GetString("JardBranch2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardCat() As String
        Get
            Return ResourceManager.GetString("JardCat", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardCurrentQnty() As String
        Get
            Return ResourceManager.GetString("JardCurrentQnty", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardFromDate() As String
        Get
            Return ResourceManager.GetString("JardFromDate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardJardBranch() As String
        Get
            Return ResourceManager.GetString("JardJardBranch", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardPrint1() As String
        Get
            Return ResourceManager.GetString("JardPrint1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardPrint2() As String
        Get
            Return ResourceManager.GetString("JardPrint2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardPrint3() As String
        Get
            Return ResourceManager.GetString("JardPrint3", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardStoreBetweenDate() As String
        Get
            Return ResourceManager.GetString("JardStoreBetweenDate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardSubCat() As String
        Get
            Return ResourceManager.GetString("JardSubCat", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JardToDate() As String
        Get
            Return ResourceManager.GetString("JardToDate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property JD() As String
        Get
            Return ResourceManager.GetString("JD", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property k() As String
        Get
            Return ResourceManager.GetString("k", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property keboardEnlish() As String
        Get
            Return ResourceManager.GetString("keboardEnlish", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property KeyBoard() As String
        Get
            Return ResourceManager.GetString("KeyBoard", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Keyboard1() As String
        Get
            Return ResourceManager.GetString("Keyboard1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property KeyNo1() As String
        Get
            Return ResourceManager.GetString("KeyNo1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property KeyNo2() As String
        Get
            Return ResourceManager.GetString("KeyNo2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property KeyNo3() As String
        Get
            Return ResourceManager.GetString("KeyNo3", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property KeyNo4() As String
        Get
            Return ResourceManager.GetString("KeyNo4", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property KeyNo5() As String
        Get
            Return ResourceManager.GetString("KeyNo5", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property KeyNo6() As String
        Get
            Return ResourceManager.GetString("KeyNo6", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property keyNo7() As String
        Get
            Return ResourceManager.GetString("keyNo7", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property keyNo8() As String
        Get
            Return ResourceManager.GetString("keyNo8", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property KeyNo9() As String
        Get
            Return ResourceManager.GetString("KeyNo9", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property KG() As String
        Get
            Return ResourceManager.GetString("KG", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property KitchenLanguage() As String
        Get
            Return ResourceManager.GetString("KitchenLanguage", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property KitchenPrinter() As String
        Get
            Return ResourceManager.GetString("KitchenPrinter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property KitchenPrinterway() As String
        Get
            Return ResourceManager.GetString("KitchenPrinterway", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property L() As String
        Get
            Return ResourceManager.GetString("L", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LabelMantinance() As String
        Get
            Return ResourceManager.GetString("LabelMantinance", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lang() As String
        Get
            Return ResourceManager.GetString("lang", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property langu() As String
        Get
            Return ResourceManager.GetString("langu", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Language() As String
        Get
            Return ResourceManager.GetString("Language", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LanguageSetting() As String
        Get
            Return ResourceManager.GetString("LanguageSetting", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Last3digit() As String
        Get
            Return ResourceManager.GetString("Last3digit", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LastCost() As String
        Get
            Return ResourceManager.GetString("LastCost", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LastName() As String
        Get
            Return ResourceManager.GetString("LastName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LastOdometer() As String
        Get
            Return ResourceManager.GetString("LastOdometer", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LastVaoucherPrint() As String
        Get
            Return ResourceManager.GetString("LastVaoucherPrint", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lbl_compInfo() As String
        Get
            Return ResourceManager.GetString("lbl_compInfo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lengthLabel() As String
        Get
            Return ResourceManager.GetString("lengthLabel", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LessLimitOfRequest() As String
        Get
            Return ResourceManager.GetString("LessLimitOfRequest", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Level() As String
        Get
            Return ResourceManager.GetString("Level", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Linces() As String
        Get
            Return ResourceManager.GetString("Linces", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LineSize() As String
        Get
            Return ResourceManager.GetString("LineSize", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Link() As String
        Get
            Return ResourceManager.GetString("Link", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LinkedForAll() As String
        Get
            Return ResourceManager.GetString("LinkedForAll", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LinkedServer() As String
        Get
            Return ResourceManager.GetString("LinkedServer", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LinkTrans() As String
        Get
            Return ResourceManager.GetString("LinkTrans", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LocalName() As String
        Get
            Return ResourceManager.GetString("LocalName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Login() As String
        Get
            Return ResourceManager.GetString("Login", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LoginLogo() As String
        Get
            Return ResourceManager.GetString("LoginLogo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LoginPassword() As String
        Get
            Return ResourceManager.GetString("LoginPassword", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Logo() As String
        Get
            Return ResourceManager.GetString("Logo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LogoPic() As String
        Get
            Return ResourceManager.GetString("LogoPic", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property LowestCost() As String
        Get
            Return ResourceManager.GetString("LowestCost", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property m() As String
        Get
            Return ResourceManager.GetString("m", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Main() As String
        Get
            Return ResourceManager.GetString("Main", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MainCat() As String
        Get
            Return ResourceManager.GetString("MainCat", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MainCatArName() As String
        Get
            Return ResourceManager.GetString("MainCatArName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MainCatCatNo() As String
        Get
            Return ResourceManager.GetString("MainCatCatNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MainCategories() As String
        Get
            Return ResourceManager.GetString("MainCategories", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MainCategories2() As String
        Get
            Return ResourceManager.GetString("MainCategories2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MainCategory() As String
        Get
            Return ResourceManager.GetString("MainCategory", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MainCatEnName() As String
        Get
            Return ResourceManager.GetString("MainCatEnName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MainCatogries() As String
        Get
            Return ResourceManager.GetString("MainCatogries", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MainGroup() As String
        Get
            Return ResourceManager.GetString("MainGroup", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MainInfo() As String
        Get
            Return ResourceManager.GetString("MainInfo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MainNo() As String
        Get
            Return ResourceManager.GetString("MainNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Maintenance() As String
        Get
            Return ResourceManager.GetString("Maintenance", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MantinanceDate() As String
        Get
            Return ResourceManager.GetString("MantinanceDate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Manual() As String
        Get
            Return ResourceManager.GetString("Manual", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Manufacturing() As String
        Get
            Return ResourceManager.GetString("Manufacturing", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ManufacturingQty() As String
        Get
            Return ResourceManager.GetString("ManufacturingQty", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ManuFacturingYear() As String
        Get
            Return ResourceManager.GetString("ManuFacturingYear", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Master() As String
        Get
            Return ResourceManager.GetString("Master", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MasterBank() As String
        Get
            Return ResourceManager.GetString("MasterBank", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MasterCard() As String
        Get
            Return ResourceManager.GetString("MasterCard", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MasterNo() As String
        Get
            Return ResourceManager.GetString("MasterNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MasterWSType() As String
        Get
            Return ResourceManager.GetString("MasterWSType", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property material() As String
        Get
            Return ResourceManager.GetString("material", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MaxDiscountPer() As String
        Get
            Return ResourceManager.GetString("MaxDiscountPer", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MaxExpValue() As String
        Get
            Return ResourceManager.GetString("MaxExpValue", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MaxQty() As String
        Get
            Return ResourceManager.GetString("MaxQty", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MBack() As String
        Get
            Return ResourceManager.GetString("MBack", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MealsCashier() As String
        Get
            Return ResourceManager.GetString("MealsCashier", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MealsDesc() As String
        Get
            Return ResourceManager.GetString("MealsDesc", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MealsEmp() As String
        Get
            Return ResourceManager.GetString("MealsEmp", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property MealsMasterNo() As String
        Get
            Return ResourceManager.GetString("MealsMasterNo", resourceCulture)
        End Get
    End Property

End Class
End Namespace
