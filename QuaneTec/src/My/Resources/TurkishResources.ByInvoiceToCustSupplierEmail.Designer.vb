Namespace My.Resources

    Partial Friend Class TurkishResources

        Friend Shared ReadOnly Property ByInvoice() As String
            Get
                Return ResourceManager.GetString("ByInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ByMaxTableGroup() As String
            Get
                Return ResourceManager.GetString("ByMaxTableGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Bypass() As String
            Get
                Return ResourceManager.GetString("Bypass", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ByQty() As String
            Get
                Return ResourceManager.GetString("ByQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ByShift() As String
            Get
                Return ResourceManager.GetString("ByShift", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property c() As String
            Get
                Return ResourceManager.GetString("c", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CachPic() As String
            Get
                Return ResourceManager.GetString("CachPic", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calc() As String
            Get
                Return ResourceManager.GetString("Calc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CalcPriceProductOffer() As String
            Get
                Return ResourceManager.GetString("CalcPriceProductOffer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CalcQty() As String
            Get
                Return ResourceManager.GetString("CalcQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Calculate() As String
            Get
                Return ResourceManager.GetString("Calculate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CalculateDeliveryCostInSalesReport() As String
            Get
                Return ResourceManager.GetString("CalculateDeliveryCostInSalesReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CalculateDeliveryValueinSalesReport() As String
            Get
                Return ResourceManager.GetString("CalculateDeliveryValueinSalesReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CalculatePartOfAllItems() As String
            Get
                Return ResourceManager.GetString("CalculatePartOfAllItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CalFLevel() As String
            Get
                Return ResourceManager.GetString("CalFLevel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CalForLevel() As String
            Get
                Return ResourceManager.GetString("CalForLevel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CallCenter() As String
            Get
                Return ResourceManager.GetString("CallCenter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CallculateDeliveryValueinSalesReport() As String
            Get
                Return ResourceManager.GetString("CallculateDeliveryValueinSalesReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Camera() As String
            Get
                Return ResourceManager.GetString("Camera", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cancel() As String
            Get
                Return ResourceManager.GetString("Cancel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Canceled() As String
            Get
                Return ResourceManager.GetString("Canceled", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CancelLog() As String
            Get
                Return ResourceManager.GetString("CancelLog", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property cancelSetting() As String
            Get
                Return ResourceManager.GetString("cancelSetting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CapsLk() As String
            Get
                Return ResourceManager.GetString("CapsLk", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CaptnNameColor() As String
            Get
                Return ResourceManager.GetString("CaptnNameColor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CarColor() As String
            Get
                Return ResourceManager.GetString("CarColor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Card() As String
            Get
                Return ResourceManager.GetString("Card", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CarDate1() As String
            Get
                Return ResourceManager.GetString("CarDate1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CardExpired() As String
            Get
                Return ResourceManager.GetString("CardExpired", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CardNo() As String
            Get
                Return ResourceManager.GetString("CardNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CardNoRenewed() As String
            Get
                Return ResourceManager.GetString("CardNoRenewed", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CardNotReNewd() As String
            Get
                Return ResourceManager.GetString("CardNotReNewd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CardNumber() As String
            Get
                Return ResourceManager.GetString("CardNumber", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CarImage() As String
            Get
                Return ResourceManager.GetString("CarImage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CarInformations() As String
            Get
                Return ResourceManager.GetString("CarInformations", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CarNo() As String
            Get
                Return ResourceManager.GetString("CarNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CarNote() As String
            Get
                Return ResourceManager.GetString("CarNote", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CarOdometer() As String
            Get
                Return ResourceManager.GetString("CarOdometer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CarOdometerCar() As String
            Get
                Return ResourceManager.GetString("CarOdometerCar", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CarOdometerCar1() As String
            Get
                Return ResourceManager.GetString("CarOdometerCar1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CarrencySymbol() As String
            Get
                Return ResourceManager.GetString("CarrencySymbol", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CarType() As String
            Get
                Return ResourceManager.GetString("CarType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CarTypeCar() As String
            Get
                Return ResourceManager.GetString("CarTypeCar", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cash() As String
            Get
                Return ResourceManager.GetString("Cash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cash1() As String
            Get
                Return ResourceManager.GetString("Cash1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Casheir() As String
            Get
                Return ResourceManager.GetString("Casheir", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Casher() As String
            Get
                Return ResourceManager.GetString("Casher", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Casherir() As String
            Get
                Return ResourceManager.GetString("Casherir", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CashID() As String
            Get
                Return ResourceManager.GetString("CashID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cashier() As String
            Get
                Return ResourceManager.GetString("Cashier", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CashierName() As String
            Get
                Return ResourceManager.GetString("CashierName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CashInBranches() As String
            Get
                Return ResourceManager.GetString("CashInBranches", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CashInSondooq() As String
            Get
                Return ResourceManager.GetString("CashInSondooq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CashName() As String
            Get
                Return ResourceManager.GetString("CashName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CashPay() As String
            Get
                Return ResourceManager.GetString("CashPay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CashPoint() As String
            Get
                Return ResourceManager.GetString("CashPoint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CashPre() As String
            Get
                Return ResourceManager.GetString("CashPre", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CashPrinter() As String
            Get
                Return ResourceManager.GetString("CashPrinter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CashValue() As String
            Get
                Return ResourceManager.GetString("CashValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CatDiscount() As String
            Get
                Return ResourceManager.GetString("CatDiscount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Categories() As String
            Get
                Return ResourceManager.GetString("Categories", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CatName() As String
            Get
                Return ResourceManager.GetString("CatName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CatNo() As String
            Get
                Return ResourceManager.GetString("CatNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CatReturn() As String
            Get
                Return ResourceManager.GetString("CatReturn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CatSales1() As String
            Get
                Return ResourceManager.GetString("CatSales1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CatStatus() As String
            Get
                Return ResourceManager.GetString("CatStatus", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CatSubNo() As String
            Get
                Return ResourceManager.GetString("CatSubNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Change() As String
            Get
                Return ResourceManager.GetString("Change", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChangeColor() As String
            Get
                Return ResourceManager.GetString("ChangeColor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChangeItemQty() As String
            Get
                Return ResourceManager.GetString("ChangeItemQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChangeOrderDisplay() As String
            Get
                Return ResourceManager.GetString("ChangeOrderDisplay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChangePermitions() As String
            Get
                Return ResourceManager.GetString("ChangePermitions", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChangePrice() As String
            Get
                Return ResourceManager.GetString("ChangePrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property changeQty() As String
            Get
                Return ResourceManager.GetString("changeQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChangeSalePrice() As String
            Get
                Return ResourceManager.GetString("ChangeSalePrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChangeSalePricePass() As String
            Get
                Return ResourceManager.GetString("ChangeSalePricePass", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChangeTotal() As String
            Get
                Return ResourceManager.GetString("ChangeTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChangeVisa() As String
            Get
                Return ResourceManager.GetString("ChangeVisa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Check() As String
            Get
                Return ResourceManager.GetString("Check", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckIn() As String
            Get
                Return ResourceManager.GetString("CheckIn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property checkLinces() As String
            Get
                Return ResourceManager.GetString("checkLinces", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckNo() As String
            Get
                Return ResourceManager.GetString("CheckNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckOut() As String
            Get
                Return ResourceManager.GetString("CheckOut", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckPrint() As String
            Get
                Return ResourceManager.GetString("CheckPrint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckSysDate() As String
            Get
                Return ResourceManager.GetString("CheckSysDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheqDate() As String
            Get
                Return ResourceManager.GetString("CheqDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheqStatus() As String
            Get
                Return ResourceManager.GetString("CheqStatus", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cheque() As String
            Get
                Return ResourceManager.GetString("Cheque", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cheque1() As String
            Get
                Return ResourceManager.GetString("Cheque1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChequeBook() As String
            Get
                Return ResourceManager.GetString("ChequeBook", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChequeBookNo() As String
            Get
                Return ResourceManager.GetString("ChequeBookNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChequeNo() As String
            Get
                Return ResourceManager.GetString("ChequeNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChoosPrint() As String
            Get
                Return ResourceManager.GetString("ChoosPrint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChoseItems() As String
            Get
                Return ResourceManager.GetString("ChoseItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property City() As String
            Get
                Return ResourceManager.GetString("City", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Clear() As String
            Get
                Return ResourceManager.GetString("Clear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Clear1() As String
            Get
                Return ResourceManager.GetString("Clear1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Clearance() As String
            Get
                Return ResourceManager.GetString("Clearance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ClearItems() As String
            Get
                Return ResourceManager.GetString("ClearItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ClientID() As String
            Get
                Return ResourceManager.GetString("ClientID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Close() As String
            Get
                Return ResourceManager.GetString("Close", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CloseAccount() As String
            Get
                Return ResourceManager.GetString("CloseAccount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CloseAuto() As String
            Get
                Return ResourceManager.GetString("CloseAuto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CloseHidden() As String
            Get
                Return ResourceManager.GetString("CloseHidden", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CloseLightCode() As String
            Get
                Return ResourceManager.GetString("CloseLightCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CloseTableorOrder() As String
            Get
                Return ResourceManager.GetString("CloseTableorOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CmbInvoiceTax() As String
            Get
                Return ResourceManager.GetString("CmbInvoiceTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Code() As String
            Get
                Return ResourceManager.GetString("Code", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Code1() As String
            Get
                Return ResourceManager.GetString("Code1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property codeBarcode() As String
            Get
                Return ResourceManager.GetString("codeBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CodeCloseTable() As String
            Get
                Return ResourceManager.GetString("CodeCloseTable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CodeOpenTable() As String
            Get
                Return ResourceManager.GetString("CodeOpenTable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Col_Barcod() As String
            Get
                Return ResourceManager.GetString("Col_Barcod", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Col_ProdectName() As String
            Get
                Return ResourceManager.GetString("Col_ProdectName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Column1() As String
            Get
                Return ResourceManager.GetString("Column1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Column2() As String
            Get
                Return ResourceManager.GetString("Column2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Column4() As String
            Get
                Return ResourceManager.GetString("Column4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ComboQty() As String
            Get
                Return ResourceManager.GetString("ComboQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ComCategories() As String
            Get
                Return ResourceManager.GetString("ComCategories", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CommisionPer() As String
            Get
                Return ResourceManager.GetString("CommisionPer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CommissionValue() As String
            Get
                Return ResourceManager.GetString("CommissionValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompAdd() As String
            Get
                Return ResourceManager.GetString("CompAdd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompAName() As String
            Get
                Return ResourceManager.GetString("CompAName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompANameSA() As String
            Get
                Return ResourceManager.GetString("CompANameSA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Company() As String
            Get
                Return ResourceManager.GetString("Company", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompanyAcc() As String
            Get
                Return ResourceManager.GetString("CompanyAcc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompanyInfoSetting() As String
            Get
                Return ResourceManager.GetString("CompanyInfoSetting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompanyName() As String
            Get
                Return ResourceManager.GetString("CompanyName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompanyName1() As String
            Get
                Return ResourceManager.GetString("CompanyName1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompanyNo() As String
            Get
                Return ResourceManager.GetString("CompanyNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompanyNote() As String
            Get
                Return ResourceManager.GetString("CompanyNote", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompanyPercent() As String
            Get
                Return ResourceManager.GetString("CompanyPercent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompanyPhone() As String
            Get
                Return ResourceManager.GetString("CompanyPhone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompEName() As String
            Get
                Return ResourceManager.GetString("CompEName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompID() As String
            Get
                Return ResourceManager.GetString("CompID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompName() As String
            Get
                Return ResourceManager.GetString("CompName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ComprehensiveReport() As String
            Get
                Return ResourceManager.GetString("ComprehensiveReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ComputerName() As String
            Get
                Return ResourceManager.GetString("ComputerName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ComsinValue() As String
            Get
                Return ResourceManager.GetString("ComsinValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cond() As String
            Get
                Return ResourceManager.GetString("Cond", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Condition() As String
            Get
                Return ResourceManager.GetString("Condition", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConditionName() As String
            Get
                Return ResourceManager.GetString("ConditionName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConditionNo() As String
            Get
                Return ResourceManager.GetString("ConditionNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CondNo() As String
            Get
                Return ResourceManager.GetString("CondNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContactEmail() As String
            Get
                Return ResourceManager.GetString("ContactEmail", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContactMobile() As String
            Get
                Return ResourceManager.GetString("ContactMobile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContactSSN() As String
            Get
                Return ResourceManager.GetString("ContactSSN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContractDate() As String
            Get
                Return ResourceManager.GetString("ContractDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContractGroup() As String
            Get
                Return ResourceManager.GetString("ContractGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ContractValue() As String
            Get
                Return ResourceManager.GetString("ContractValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConversionFactor() As String
            Get
                Return ResourceManager.GetString("ConversionFactor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConvQty() As String
            Get
                Return ResourceManager.GetString("ConvQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConvUnitName() As String
            Get
                Return ResourceManager.GetString("ConvUnitName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CookerReport() As String
            Get
                Return ResourceManager.GetString("CookerReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Copies() As String
            Get
                Return ResourceManager.GetString("Copies", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CopiesCount() As String
            Get
                Return ResourceManager.GetString("CopiesCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Copy() As String
            Get
                Return ResourceManager.GetString("Copy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CopyActive() As String
            Get
                Return ResourceManager.GetString("CopyActive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CopyRight() As String
            Get
                Return ResourceManager.GetString("CopyRight", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cost() As String
            Get
                Return ResourceManager.GetString("Cost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CostBalance() As String
            Get
                Return ResourceManager.GetString("CostBalance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CostBarcode() As String
            Get
                Return ResourceManager.GetString("CostBarcode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CostCalc() As String
            Get
                Return ResourceManager.GetString("CostCalc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CostPrice() As String
            Get
                Return ResourceManager.GetString("CostPrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CostWithOutTax() As String
            Get
                Return ResourceManager.GetString("CostWithOutTax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CountETB() As String
            Get
                Return ResourceManager.GetString("CountETB", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CountItemAllSales() As String
            Get
                Return ResourceManager.GetString("CountItemAllSales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CountItemInv() As String
            Get
                Return ResourceManager.GetString("CountItemInv", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CountOfAddTable() As String
            Get
                Return ResourceManager.GetString("CountOfAddTable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CountOfCopies() As String
            Get
                Return ResourceManager.GetString("CountOfCopies", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CountOpenCash() As String
            Get
                Return ResourceManager.GetString("CountOpenCash", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CountryName() As String
            Get
                Return ResourceManager.GetString("CountryName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CptnHoldColor() As String
            Get
                Return ResourceManager.GetString("CptnHoldColor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CptnNameHoldColor() As String
            Get
                Return ResourceManager.GetString("CptnNameHoldColor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CreateDate() As String
            Get
                Return ResourceManager.GetString("CreateDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CreateDateCar() As String
            Get
                Return ResourceManager.GetString("CreateDateCar", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Credit() As String
            Get
                Return ResourceManager.GetString("Credit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CreditAmount() As String
            Get
                Return ResourceManager.GetString("CreditAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CreditCard() As String
            Get
                Return ResourceManager.GetString("CreditCard", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property creditCardP() As String
            Get
                Return ResourceManager.GetString("creditCardP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CreditCust() As String
            Get
                Return ResourceManager.GetString("CreditCust", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CreditCustomer() As String
            Get
                Return ResourceManager.GetString("CreditCustomer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CreditDays() As String
            Get
                Return ResourceManager.GetString("CreditDays", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CrediteAmount() As String
            Get
                Return ResourceManager.GetString("CrediteAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CreditLimit() As String
            Get
                Return ResourceManager.GetString("CreditLimit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CreditReport() As String
            Get
                Return ResourceManager.GetString("CreditReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CreditReportA4() As String
            Get
                Return ResourceManager.GetString("CreditReportA4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CreditSup() As String
            Get
                Return ResourceManager.GetString("CreditSup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CteditPoints() As String
            Get
                Return ResourceManager.GetString("CteditPoints", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CuntryBorn() As String
            Get
                Return ResourceManager.GetString("CuntryBorn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurancyPointCount() As String
            Get
                Return ResourceManager.GetString("CurancyPointCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurencyNo() As String
            Get
                Return ResourceManager.GetString("CurencyNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Curr() As String
            Get
                Return ResourceManager.GetString("Curr", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrancyNo() As String
            Get
                Return ResourceManager.GetString("CurrancyNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrancySetting() As String
            Get
                Return ResourceManager.GetString("CurrancySetting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrCollectEnName() As String
            Get
                Return ResourceManager.GetString("CurrCollectEnName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Currency() As String
            Get
                Return ResourceManager.GetString("Currency", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Currency1() As String
            Get
                Return ResourceManager.GetString("Currency1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrencyCategory() As String
            Get
                Return ResourceManager.GetString("CurrencyCategory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrencyCode() As String
            Get
                Return ResourceManager.GetString("CurrencyCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrencyLocal() As String
            Get
                Return ResourceManager.GetString("CurrencyLocal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrencyName() As String
            Get
                Return ResourceManager.GetString("CurrencyName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrencyValue() As String
            Get
                Return ResourceManager.GetString("CurrencyValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrEnName() As String
            Get
                Return ResourceManager.GetString("CurrEnName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Current_Qnty() As String
            Get
                Return ResourceManager.GetString("Current_Qnty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrentCount() As String
            Get
                Return ResourceManager.GetString("CurrentCount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrentCounter() As String
            Get
                Return ResourceManager.GetString("CurrentCounter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrentOdometer() As String
            Get
                Return ResourceManager.GetString("CurrentOdometer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrentQnty() As String
            Get
                Return ResourceManager.GetString("CurrentQnty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrentQntyItem() As String
            Get
                Return ResourceManager.GetString("CurrentQntyItem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrentQty() As String
            Get
                Return ResourceManager.GetString("CurrentQty", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrentValue() As String
            Get
                Return ResourceManager.GetString("CurrentValue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrentValue1() As String
            Get
                Return ResourceManager.GetString("CurrentValue1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurReturn1() As String
            Get
                Return ResourceManager.GetString("CurReturn1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurReturn2() As String
            Get
                Return ResourceManager.GetString("CurReturn2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CurrPortEnName() As String
            Get
                Return ResourceManager.GetString("CurrPortEnName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CusLang() As String
            Get
                Return ResourceManager.GetString("CusLang", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CusPrinter() As String
            Get
                Return ResourceManager.GetString("CusPrinter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CusReports() As String
            Get
                Return ResourceManager.GetString("CusReports", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cust() As String
            Get
                Return ResourceManager.GetString("Cust", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustAddress() As String
            Get
                Return ResourceManager.GetString("CustAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustCard() As String
            Get
                Return ResourceManager.GetString("CustCard", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustCards() As String
            Get
                Return ResourceManager.GetString("CustCards", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustCarNo() As String
            Get
                Return ResourceManager.GetString("CustCarNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustCase() As String
            Get
                Return ResourceManager.GetString("CustCase", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustClientIdentifier() As String
            Get
                Return ResourceManager.GetString("CustClientIdentifier", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustCompNationalNo() As String
            Get
                Return ResourceManager.GetString("CustCompNationalNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustCreditLimit() As String
            Get
                Return ResourceManager.GetString("CustCreditLimit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustDefine() As String
            Get
                Return ResourceManager.GetString("CustDefine", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustDiscountPer() As String
            Get
                Return ResourceManager.GetString("CustDiscountPer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustEmail() As String
            Get
                Return ResourceManager.GetString("CustEmail", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustFax() As String
            Get
                Return ResourceManager.GetString("CustFax", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustGift() As String
            Get
                Return ResourceManager.GetString("CustGift", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustGroup() As String
            Get
                Return ResourceManager.GetString("CustGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustGroupPre() As String
            Get
                Return ResourceManager.GetString("CustGroupPre", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustID() As String
            Get
                Return ResourceManager.GetString("CustID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustLastName() As String
            Get
                Return ResourceManager.GetString("CustLastName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustMantinance() As String
            Get
                Return ResourceManager.GetString("CustMantinance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustName() As String
            Get
                Return ResourceManager.GetString("CustName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustName1() As String
            Get
                Return ResourceManager.GetString("CustName1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustNo() As String
            Get
                Return ResourceManager.GetString("CustNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustNote() As String
            Get
                Return ResourceManager.GetString("CustNote", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Customer() As String
            Get
                Return ResourceManager.GetString("Customer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustomerChoose() As String
            Get
                Return ResourceManager.GetString("CustomerChoose", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustomerFontSize() As String
            Get
                Return ResourceManager.GetString("CustomerFontSize", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustomerGroup() As String
            Get
                Return ResourceManager.GetString("CustomerGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustomerName() As String
            Get
                Return ResourceManager.GetString("CustomerName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustomerNew() As String
            Get
                Return ResourceManager.GetString("CustomerNew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustomerPercent() As String
            Get
                Return ResourceManager.GetString("CustomerPercent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property customerSales() As String
            Get
                Return ResourceManager.GetString("customerSales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Customsfees() As String
            Get
                Return ResourceManager.GetString("Customsfees", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustPaymentType() As String
            Get
                Return ResourceManager.GetString("CustPaymentType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustPhone() As String
            Get
                Return ResourceManager.GetString("CustPhone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustPhone2() As String
            Get
                Return ResourceManager.GetString("CustPhone2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustPhonNo() As String
            Get
                Return ResourceManager.GetString("CustPhonNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustRegisterDate() As String
            Get
                Return ResourceManager.GetString("CustRegisterDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustSalePrice() As String
            Get
                Return ResourceManager.GetString("CustSalePrice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustStartContract() As String
            Get
                Return ResourceManager.GetString("CustStartContract", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustStatus() As String
            Get
                Return ResourceManager.GetString("CustStatus", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CustSupplierEmail() As String
            Get
                Return ResourceManager.GetString("CustSupplierEmail", resourceCulture)
            End Get
        End Property

    End Class
End Namespace
