Namespace My.Resources

    Partial Friend Class TurkishResources

        Friend Shared ReadOnly Property MealsQty() As String
            Get
                Return ResourceManager.GetString("MealsQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MealsRegDate() As String
            Get
                Return ResourceManager.GetString("MealsRegDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MealsTime() As String
            Get
                Return ResourceManager.GetString("MealsTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MerchantNumber() As String
            Get
                Return ResourceManager.GetString("MerchantNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Message() As String
            Get
                Return ResourceManager.GetString("Message", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MessageOnExit() As String
            Get
                Return ResourceManager.GetString("MessageOnExit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Messages() As String
            Get
                Return ResourceManager.GetString("Messages", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MinExpValue() As String
            Get
                Return ResourceManager.GetString("MinExpValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MinimizeImage() As String
            Get
                Return ResourceManager.GetString("MinimizeImage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MinQty() As String
            Get
                Return ResourceManager.GetString("MinQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property minQtyAlart() As String
            Get
                Return ResourceManager.GetString("minQtyAlart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property missingdata() As String
            Get
                Return ResourceManager.GetString("missingdata", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MLang() As String
            Get
                Return ResourceManager.GetString("MLang", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property mode() As String
            Get
                Return ResourceManager.GetString("mode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Mofawadiah() As String
            Get
                Return ResourceManager.GetString("Mofawadiah", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Monday() As String
            Get
                Return ResourceManager.GetString("Monday", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MoneyValue() As String
            Get
                Return ResourceManager.GetString("MoneyValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property month() As String
            Get
                Return ResourceManager.GetString("month", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MonthChart() As String
            Get
                Return ResourceManager.GetString("MonthChart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MonthPreChart() As String
            Get
                Return ResourceManager.GetString("MonthPreChart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Move() As String
            Get
                Return ResourceManager.GetString("Move", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MoveQuantity() As String
            Get
                Return ResourceManager.GetString("MoveQuantity", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MovingQuantity() As String
            Get
                Return ResourceManager.GetString("MovingQuantity", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MPrinter() As String
            Get
                Return ResourceManager.GetString("MPrinter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MReports() As String
            Get
                Return ResourceManager.GetString("MReports", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Mrs() As String
            Get
                Return ResourceManager.GetString("Mrs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MSave() As String
            Get
                Return ResourceManager.GetString("MSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MSetUpScreen() As String
            Get
                Return ResourceManager.GetString("MSetUpScreen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Msg() As String
            Get
                Return ResourceManager.GetString("Msg", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MsgConnectDB() As String
            Get
                Return ResourceManager.GetString("MsgConnectDB", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property multi() As String
            Get
                Return ResourceManager.GetString("multi", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property n() As String
            Get
                Return ResourceManager.GetString("n", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Name() As String
            Get
                Return ResourceManager.GetString("Name", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NameProduct() As String
            Get
                Return ResourceManager.GetString("NameProduct", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NationalNo() As String
            Get
                Return ResourceManager.GetString("NationalNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NeedStamp() As String
            Get
                Return ResourceManager.GetString("NeedStamp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Net() As String
            Get
                Return ResourceManager.GetString("Net", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property New1() As String
            Get
                Return ResourceManager.GetString("New1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewCost() As String
            Get
                Return ResourceManager.GetString("NewCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewCust() As String
            Get
                Return ResourceManager.GetString("NewCust", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewName() As String
            Get
                Return ResourceManager.GetString("NewName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewQty() As String
            Get
                Return ResourceManager.GetString("NewQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NextCreateDB() As String
            Get
                Return ResourceManager.GetString("NextCreateDB", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Nine() As String
            Get
                Return ResourceManager.GetString("Nine", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property No() As String
            Get
                Return ResourceManager.GetString("No", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property No1() As String
            Get
                Return ResourceManager.GetString("No1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoAvailableDriver() As String
            Get
                Return ResourceManager.GetString("NoAvailableDriver", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoInvoicePrinted() As String
            Get
                Return ResourceManager.GetString("NoInvoicePrinted", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NonActive() As String
            Get
                Return ResourceManager.GetString("NonActive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property None() As String
            Get
                Return ResourceManager.GetString("None", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoOfCopies() As String
            Get
                Return ResourceManager.GetString("NoOfCopies", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoOfCust() As String
            Get
                Return ResourceManager.GetString("NoOfCust", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoOfItems() As String
            Get
                Return ResourceManager.GetString("NoOfItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoOfPrint() As String
            Get
                Return ResourceManager.GetString("NoOfPrint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoOrder() As String
            Get
                Return ResourceManager.GetString("NoOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoRenew() As String
            Get
                Return ResourceManager.GetString("NoRenew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NotAvailable() As String
            Get
                Return ResourceManager.GetString("NotAvailable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Note() As String
            Get
                Return ResourceManager.GetString("Note", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Notes() As String
            Get
                Return ResourceManager.GetString("Notes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoteTitle() As String
            Get
                Return ResourceManager.GetString("NoteTitle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NotFamilyCombo() As String
            Get
                Return ResourceManager.GetString("NotFamilyCombo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NotItem() As String
            Get
                Return ResourceManager.GetString("NotItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NUM() As String
            Get
                Return ResourceManager.GetString("NUM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Number() As String
            Get
                Return ResourceManager.GetString("Number", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NumberofCopies1() As String
            Get
                Return ResourceManager.GetString("NumberofCopies1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NumberOfInvoice() As String
            Get
                Return ResourceManager.GetString("NumberOfInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NumberOfPayments() As String
            Get
                Return ResourceManager.GetString("NumberOfPayments", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property O() As String
            Get
                Return ResourceManager.GetString("O", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OfferName() As String
            Get
                Return ResourceManager.GetString("OfferName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OfferOrder() As String
            Get
                Return ResourceManager.GetString("OfferOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OfferPrice() As String
            Get
                Return ResourceManager.GetString("OfferPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OfferPriceChecker() As String
            Get
                Return ResourceManager.GetString("OfferPriceChecker", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OfferQty() As String
            Get
                Return ResourceManager.GetString("OfferQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Ok() As String
            Get
                Return ResourceManager.GetString("Ok", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OkActive() As String
            Get
                Return ResourceManager.GetString("OkActive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OKButton() As String
            Get
                Return ResourceManager.GetString("OKButton", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OkD() As String
            Get
                Return ResourceManager.GetString("OkD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OkRenew() As String
            Get
                Return ResourceManager.GetString("OkRenew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property okUpdate() As String
            Get
                Return ResourceManager.GetString("okUpdate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OL() As String
            Get
                Return ResourceManager.GetString("OL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OldFromDate() As String
            Get
                Return ResourceManager.GetString("OldFromDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OldItems() As String
            Get
                Return ResourceManager.GetString("OldItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OldQty() As String
            Get
                Return ResourceManager.GetString("OldQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OldSupplier() As String
            Get
                Return ResourceManager.GetString("OldSupplier", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OldToDate() As String
            Get
                Return ResourceManager.GetString("OldToDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OnBank() As String
            Get
                Return ResourceManager.GetString("OnBank", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property One() As String
            Get
                Return ResourceManager.GetString("One", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OneProdect() As String
            Get
                Return ResourceManager.GetString("OneProdect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OnGroup() As String
            Get
                Return ResourceManager.GetString("OnGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OnlyReturnProcess() As String
            Get
                Return ResourceManager.GetString("OnlyReturnProcess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OpenCash() As String
            Get
                Return ResourceManager.GetString("OpenCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OpenDrawer() As String
            Get
                Return ResourceManager.GetString("OpenDrawer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OpenImg() As String
            Get
                Return ResourceManager.GetString("OpenImg", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OpenItemNo() As String
            Get
                Return ResourceManager.GetString("OpenItemNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OpenLightCode() As String
            Get
                Return ResourceManager.GetString("OpenLightCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OpenTime() As String
            Get
                Return ResourceManager.GetString("OpenTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Order() As String
            Get
                Return ResourceManager.GetString("Order", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderCancel() As String
            Get
                Return ResourceManager.GetString("OrderCancel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderCash() As String
            Get
                Return ResourceManager.GetString("OrderCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderCount() As String
            Get
                Return ResourceManager.GetString("OrderCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderDate() As String
            Get
                Return ResourceManager.GetString("OrderDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderedValue() As String
            Get
                Return ResourceManager.GetString("OrderedValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderInformation() As String
            Get
                Return ResourceManager.GetString("OrderInformation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderInformationResolution() As String
            Get
                Return ResourceManager.GetString("OrderInformationResolution", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Orderlanguage() As String
            Get
                Return ResourceManager.GetString("Orderlanguage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderNo() As String
            Get
                Return ResourceManager.GetString("OrderNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderPrinter() As String
            Get
                Return ResourceManager.GetString("OrderPrinter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderSave() As String
            Get
                Return ResourceManager.GetString("OrderSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderSettings() As String
            Get
                Return ResourceManager.GetString("OrderSettings", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderSubTotal() As String
            Get
                Return ResourceManager.GetString("OrderSubTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderTax() As String
            Get
                Return ResourceManager.GetString("OrderTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderType() As String
            Get
                Return ResourceManager.GetString("OrderType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderXPosition() As String
            Get
                Return ResourceManager.GetString("OrderXPosition", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrderYPosition() As String
            Get
                Return ResourceManager.GetString("OrderYPosition", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Other() As String
            Get
                Return ResourceManager.GetString("Other", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutCountAll() As String
            Get
                Return ResourceManager.GetString("OutCountAll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutCountItems() As String
            Get
                Return ResourceManager.GetString("OutCountItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutCountItemsAll() As String
            Get
                Return ResourceManager.GetString("OutCountItemsAll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutDetails() As String
            Get
                Return ResourceManager.GetString("OutDetails", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutDriverName() As String
            Get
                Return ResourceManager.GetString("OutDriverName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutEmpName() As String
            Get
                Return ResourceManager.GetString("OutEmpName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutEndDate() As String
            Get
                Return ResourceManager.GetString("OutEndDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutFromCash() As String
            Get
                Return ResourceManager.GetString("OutFromCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutPointName() As String
            Get
                Return ResourceManager.GetString("OutPointName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutPrintReport() As String
            Get
                Return ResourceManager.GetString("OutPrintReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutPurchase() As String
            Get
                Return ResourceManager.GetString("OutPurchase", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutStartDate() As String
            Get
                Return ResourceManager.GetString("OutStartDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OutTime() As String
            Get
                Return ResourceManager.GetString("OutTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Owner() As String
            Get
                Return ResourceManager.GetString("Owner", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property P() As String
            Get
                Return ResourceManager.GetString("P", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PADesc() As String
            Get
                Return ResourceManager.GetString("PADesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Paid_Value() As String
            Get
                Return ResourceManager.GetString("Paid_Value", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaidValue() As String
            Get
                Return ResourceManager.GetString("PaidValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaidValue11() As String
            Get
                Return ResourceManager.GetString("PaidValue11", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaperChekNo() As String
            Get
                Return ResourceManager.GetString("PaperChekNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PartGroup() As String
            Get
                Return ResourceManager.GetString("PartGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PartPrecision() As String
            Get
                Return ResourceManager.GetString("PartPrecision", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PartReturnInv() As String
            Get
                Return ResourceManager.GetString("PartReturnInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PassEmpOrder() As String
            Get
                Return ResourceManager.GetString("PassEmpOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PassOpenCash() As String
            Get
                Return ResourceManager.GetString("PassOpenCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PassReturnItem() As String
            Get
                Return ResourceManager.GetString("PassReturnItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PassSample() As String
            Get
                Return ResourceManager.GetString("PassSample", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Password() As String
            Get
                Return ResourceManager.GetString("Password", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PasswordsShow() As String
            Get
                Return ResourceManager.GetString("PasswordsShow", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Paste() As String
            Get
                Return ResourceManager.GetString("Paste", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PasteActive() As String
            Get
                Return ResourceManager.GetString("PasteActive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaswordRequired() As String
            Get
                Return ResourceManager.GetString("PaswordRequired", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PathTransfer() As String
            Get
                Return ResourceManager.GetString("PathTransfer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PayBack() As String
            Get
                Return ResourceManager.GetString("PayBack", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaybackPermiums() As String
            Get
                Return ResourceManager.GetString("PaybackPermiums", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PayByDearOrDears() As String
            Get
                Return ResourceManager.GetString("PayByDearOrDears", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PayDate() As String
            Get
                Return ResourceManager.GetString("PayDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Payed() As String
            Get
                Return ResourceManager.GetString("Payed", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PayedCurrency() As String
            Get
                Return ResourceManager.GetString("PayedCurrency", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Payment() As String
            Get
                Return ResourceManager.GetString("Payment", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaymentDate() As String
            Get
                Return ResourceManager.GetString("PaymentDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaymentProcessing() As String
            Get
                Return ResourceManager.GetString("PaymentProcessing", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaymentType() As String
            Get
                Return ResourceManager.GetString("PaymentType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaymentTypes() As String
            Get
                Return ResourceManager.GetString("PaymentTypes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaymentValue() As String
            Get
                Return ResourceManager.GetString("PaymentValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaymentVoucher() As String
            Get
                Return ResourceManager.GetString("PaymentVoucher", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaymentWay() As String
            Get
                Return ResourceManager.GetString("PaymentWay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PayMeyhod() As String
            Get
                Return ResourceManager.GetString("PayMeyhod", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PayPal() As String
            Get
                Return ResourceManager.GetString("PayPal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PayPoint() As String
            Get
                Return ResourceManager.GetString("PayPoint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PayTime() As String
            Get
                Return ResourceManager.GetString("PayTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PayType() As String
            Get
                Return ResourceManager.GetString("PayType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PayTypeA() As String
            Get
                Return ResourceManager.GetString("PayTypeA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PayValue() As String
            Get
                Return ResourceManager.GetString("PayValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PayVouchID() As String
            Get
                Return ResourceManager.GetString("PayVouchID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PBarcode() As String
            Get
                Return ResourceManager.GetString("PBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PCost() As String
            Get
                Return ResourceManager.GetString("PCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PCurrentQnty() As String
            Get
                Return ResourceManager.GetString("PCurrentQnty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Per() As String
            Get
                Return ResourceManager.GetString("Per", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Per2() As String
            Get
                Return ResourceManager.GetString("Per2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Per3() As String
            Get
                Return ResourceManager.GetString("Per3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PercentageMark() As String
            Get
                Return ResourceManager.GetString("PercentageMark", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PercentService() As String
            Get
                Return ResourceManager.GetString("PercentService", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PerDay() As String
            Get
                Return ResourceManager.GetString("PerDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Perday1() As String
            Get
                Return ResourceManager.GetString("Perday1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PerformaInvoiceDirectPrintCopies() As String
            Get
                Return ResourceManager.GetString("PerformaInvoiceDirectPrintCopies", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PerformaInvType() As String
            Get
                Return ResourceManager.GetString("PerformaInvType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PersonInfo() As String
            Get
                Return ResourceManager.GetString("PersonInfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PersonName() As String
            Get
                Return ResourceManager.GetString("PersonName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PGiftValue() As String
            Get
                Return ResourceManager.GetString("PGiftValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PharmacyPercent() As String
            Get
                Return ResourceManager.GetString("PharmacyPercent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Phone() As String
            Get
                Return ResourceManager.GetString("Phone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Phone1() As String
            Get
                Return ResourceManager.GetString("Phone1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Phone2() As String
            Get
                Return ResourceManager.GetString("Phone2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PhoneNo() As String
            Get
                Return ResourceManager.GetString("PhoneNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PhoneNumber() As String
            Get
                Return ResourceManager.GetString("PhoneNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Phoneone() As String
            Get
                Return ResourceManager.GetString("Phoneone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PID() As String
            Get
                Return ResourceManager.GetString("PID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PintOnSavePaymentVoucher() As String
            Get
                Return ResourceManager.GetString("PintOnSavePaymentVoucher", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PL() As String
            Get
                Return ResourceManager.GetString("PL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PleaseEnter() As String
            Get
                Return ResourceManager.GetString("PleaseEnter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PleaseWait() As String
            Get
                Return ResourceManager.GetString("PleaseWait", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property plus() As String
            Get
                Return ResourceManager.GetString("plus", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PlzWait() As String
            Get
                Return ResourceManager.GetString("PlzWait", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PName() As String
            Get
                Return ResourceManager.GetString("PName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Point() As String
            Get
                Return ResourceManager.GetString("Point", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointBalance() As String
            Get
                Return ResourceManager.GetString("PointBalance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointCard() As String
            Get
                Return ResourceManager.GetString("PointCard", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointCardAsVisaNumber() As String
            Get
                Return ResourceManager.GetString("PointCardAsVisaNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointCount() As String
            Get
                Return ResourceManager.GetString("PointCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointCount1() As String
            Get
                Return ResourceManager.GetString("PointCount1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointID() As String
            Get
                Return ResourceManager.GetString("PointID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointInfo() As String
            Get
                Return ResourceManager.GetString("PointInfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointName() As String
            Get
                Return ResourceManager.GetString("PointName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointName2() As String
            Get
                Return ResourceManager.GetString("PointName2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointNameWS() As String
            Get
                Return ResourceManager.GetString("PointNameWS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointnDesc() As String
            Get
                Return ResourceManager.GetString("PointnDesc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointNo() As String
            Get
                Return ResourceManager.GetString("PointNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointNumber() As String
            Get
                Return ResourceManager.GetString("PointNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointofSale() As String
            Get
                Return ResourceManager.GetString("PointofSale", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property points() As String
            Get
                Return ResourceManager.GetString("points", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointsCountRecived() As String
            Get
                Return ResourceManager.GetString("PointsCountRecived", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointValue() As String
            Get
                Return ResourceManager.GetString("PointValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointValue1() As String
            Get
                Return ResourceManager.GetString("PointValue1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PortNo() As String
            Get
                Return ResourceManager.GetString("PortNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PortNo1() As String
            Get
                Return ResourceManager.GetString("PortNo1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property POSID() As String
            Get
                Return ResourceManager.GetString("POSID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Position() As String
            Get
                Return ResourceManager.GetString("Position", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PosNo() As String
            Get
                Return ResourceManager.GetString("PosNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property POSSolution() As String
            Get
                Return ResourceManager.GetString("POSSolution", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property pPoints() As String
            Get
                Return ResourceManager.GetString("pPoints", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PPrintBarcode() As String
            Get
                Return ResourceManager.GetString("PPrintBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PremDate() As String
            Get
                Return ResourceManager.GetString("PremDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PremiumCount() As String
            Get
                Return ResourceManager.GetString("PremiumCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PremiumDetails() As String
            Get
                Return ResourceManager.GetString("PremiumDetails", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PremiumInfo() As String
            Get
                Return ResourceManager.GetString("PremiumInfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PremiumReceiptTotal() As String
            Get
                Return ResourceManager.GetString("PremiumReceiptTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Premiums() As String
            Get
                Return ResourceManager.GetString("Premiums", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PremiumSalesTotal() As String
            Get
                Return ResourceManager.GetString("PremiumSalesTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PremiumsRep() As String
            Get
                Return ResourceManager.GetString("PremiumsRep", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PremiumValue() As String
            Get
                Return ResourceManager.GetString("PremiumValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Premuims() As String
            Get
                Return ResourceManager.GetString("Premuims", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PremuimsTotal() As String
            Get
                Return ResourceManager.GetString("PremuimsTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Premum() As String
            Get
                Return ResourceManager.GetString("Premum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PremVoucherNo() As String
            Get
                Return ResourceManager.GetString("PremVoucherNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Prev() As String
            Get
                Return ResourceManager.GetString("Prev", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrevCost() As String
            Get
                Return ResourceManager.GetString("PrevCost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Price() As String
            Get
                Return ResourceManager.GetString("Price", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Price1() As String
            Get
                Return ResourceManager.GetString("Price1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Price2() As String
            Get
                Return ResourceManager.GetString("Price2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Price2vvvv() As String
            Get
                Return ResourceManager.GetString("Price2vvvv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Price3() As String
            Get
                Return ResourceManager.GetString("Price3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceBeforeTax() As String
            Get
                Return ResourceManager.GetString("PriceBeforeTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceBigUnit() As String
            Get
                Return ResourceManager.GetString("PriceBigUnit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceChecker() As String
            Get
                Return ResourceManager.GetString("PriceChecker", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceD() As String
            Get
                Return ResourceManager.GetString("PriceD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceOffer() As String
            Get
                Return ResourceManager.GetString("PriceOffer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceOffer1() As String
            Get
                Return ResourceManager.GetString("PriceOffer1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceOfSaleUnit() As String
            Get
                Return ResourceManager.GetString("PriceOfSaleUnit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceOnGift() As String
            Get
                Return ResourceManager.GetString("PriceOnGift", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceOrderType() As String
            Get
                Return ResourceManager.GetString("PriceOrderType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceProductOffer() As String
            Get
                Return ResourceManager.GetString("PriceProductOffer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceSale() As String
            Get
                Return ResourceManager.GetString("PriceSale", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceSale1() As String
            Get
                Return ResourceManager.GetString("PriceSale1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceSale2() As String
            Get
                Return ResourceManager.GetString("PriceSale2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceSaleJomla() As String
            Get
                Return ResourceManager.GetString("PriceSaleJomla", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceSize() As String
            Get
                Return ResourceManager.GetString("PriceSize", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceType() As String
            Get
                Return ResourceManager.GetString("PriceType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceWhole() As String
            Get
                Return ResourceManager.GetString("PriceWhole", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrimaryUrl() As String
            Get
                Return ResourceManager.GetString("PrimaryUrl", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
