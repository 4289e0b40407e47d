Namespace My.Resources

    Partial Friend Module UkrainianResources

        Friend ReadOnly Property CarrencySymbol() As String
            Get
                Return ResourceManager.GetString("CarrencySymbol", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CarType() As String
            Get
                Return ResourceManager.GetString("CarType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cash() As String
            Get
                Return ResourceManager.GetString("Cash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cash1() As String
            Get
                Return ResourceManager.GetString("Cash1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Casheir() As String
            Get
                Return ResourceManager.GetString("Casheir", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Casher() As String
            Get
                Return ResourceManager.GetString("Casher", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CashID() As String
            Get
                Return ResourceManager.GetString("CashID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cashier() As String
            Get
                Return ResourceManager.GetString("Cashier", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CashierName() As String
            Get
                Return ResourceManager.GetString("CashierName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CashInBranches() As String
            Get
                Return ResourceManager.GetString("CashInBranches", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CashInSondooq() As String
            Get
                Return ResourceManager.GetString("CashInSondooq", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CashName() As String
            Get
                Return ResourceManager.GetString("CashName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CashPay() As String
            Get
                Return ResourceManager.GetString("CashPay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CashPoint() As String
            Get
                Return ResourceManager.GetString("CashPoint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CashPrinter() As String
            Get
                Return ResourceManager.GetString("CashPrinter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CashValue() As String
            Get
                Return ResourceManager.GetString("CashValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CatDiscount() As String
            Get
                Return ResourceManager.GetString("CatDiscount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Categories() As String
            Get
                Return ResourceManager.GetString("Categories", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CatNo() As String
            Get
                Return ResourceManager.GetString("CatNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CatReturn() As String
            Get
                Return ResourceManager.GetString("CatReturn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CatSales() As String
            Get
                Return ResourceManager.GetString("CatSales", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CatStatus() As String
            Get
                Return ResourceManager.GetString("CatStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CatSubNo() As String
            Get
                Return ResourceManager.GetString("CatSubNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Change() As String
            Get
                Return ResourceManager.GetString("Change", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChangeColor() As String
            Get
                Return ResourceManager.GetString("ChangeColor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChangeItemQty() As String
            Get
                Return ResourceManager.GetString("ChangeItemQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChangeOrderDisplay() As String
            Get
                Return ResourceManager.GetString("ChangeOrderDisplay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChangePermitions() As String
            Get
                Return ResourceManager.GetString("ChangePermitions", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChangePrice() As String
            Get
                Return ResourceManager.GetString("ChangePrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property changeQty() As String
            Get
                Return ResourceManager.GetString("changeQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChangeSalePrice() As String
            Get
                Return ResourceManager.GetString("ChangeSalePrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChangeSalePricePass() As String
            Get
                Return ResourceManager.GetString("ChangeSalePricePass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChangeTotal() As String
            Get
                Return ResourceManager.GetString("ChangeTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChangeVisa() As String
            Get
                Return ResourceManager.GetString("ChangeVisa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Check() As String
            Get
                Return ResourceManager.GetString("Check", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckIn() As String
            Get
                Return ResourceManager.GetString("CheckIn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property checkLinces() As String
            Get
                Return ResourceManager.GetString("checkLinces", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckNo() As String
            Get
                Return ResourceManager.GetString("CheckNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckOut() As String
            Get
                Return ResourceManager.GetString("CheckOut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckPrint() As String
            Get
                Return ResourceManager.GetString("CheckPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckSysDate() As String
            Get
                Return ResourceManager.GetString("CheckSysDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheqDate() As String
            Get
                Return ResourceManager.GetString("CheqDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheqStatus() As String
            Get
                Return ResourceManager.GetString("CheqStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cheque() As String
            Get
                Return ResourceManager.GetString("Cheque", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cheque1() As String
            Get
                Return ResourceManager.GetString("Cheque1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChequeBook() As String
            Get
                Return ResourceManager.GetString("ChequeBook", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChequeBookNo() As String
            Get
                Return ResourceManager.GetString("ChequeBookNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChequeNo() As String
            Get
                Return ResourceManager.GetString("ChequeNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChoosPrint() As String
            Get
                Return ResourceManager.GetString("ChoosPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChoseItems() As String
            Get
                Return ResourceManager.GetString("ChoseItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property City() As String
            Get
                Return ResourceManager.GetString("City", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Clear() As String
            Get
                Return ResourceManager.GetString("Clear", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Clearance() As String
            Get
                Return ResourceManager.GetString("Clearance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ClearItems() As String
            Get
                Return ResourceManager.GetString("ClearItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Close() As String
            Get
                Return ResourceManager.GetString("Close", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CloseAccount() As String
            Get
                Return ResourceManager.GetString("CloseAccount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CloseAuto() As String
            Get
                Return ResourceManager.GetString("CloseAuto", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CloseHidden() As String
            Get
                Return ResourceManager.GetString("CloseHidden", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CloseLightCode() As String
            Get
                Return ResourceManager.GetString("CloseLightCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CloseTableorOrder() As String
            Get
                Return ResourceManager.GetString("CloseTableorOrder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code() As String
            Get
                Return ResourceManager.GetString("Code", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code1() As String
            Get
                Return ResourceManager.GetString("Code1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property codeBarcode() As String
            Get
                Return ResourceManager.GetString("codeBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CodeCloseTable() As String
            Get
                Return ResourceManager.GetString("CodeCloseTable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CodeOpenTable() As String
            Get
                Return ResourceManager.GetString("CodeOpenTable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Col_Barcod() As String
            Get
                Return ResourceManager.GetString("Col_Barcod", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Col_ProdectName() As String
            Get
                Return ResourceManager.GetString("Col_ProdectName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Column1() As String
            Get
                Return ResourceManager.GetString("Column1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Column2() As String
            Get
                Return ResourceManager.GetString("Column2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Column4() As String
            Get
                Return ResourceManager.GetString("Column4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ComboQty() As String
            Get
                Return ResourceManager.GetString("ComboQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ComCategories() As String
            Get
                Return ResourceManager.GetString("ComCategories", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommisionPer() As String
            Get
                Return ResourceManager.GetString("CommisionPer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommissionValue() As String
            Get
                Return ResourceManager.GetString("CommissionValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompAdd() As String
            Get
                Return ResourceManager.GetString("CompAdd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompAName() As String
            Get
                Return ResourceManager.GetString("CompAName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompANameSA() As String
            Get
                Return ResourceManager.GetString("CompANameSA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Company() As String
            Get
                Return ResourceManager.GetString("Company", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompanyAcc() As String
            Get
                Return ResourceManager.GetString("CompanyAcc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompanyName() As String
            Get
                Return ResourceManager.GetString("CompanyName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompanyName1() As String
            Get
                Return ResourceManager.GetString("CompanyName1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompanyNo() As String
            Get
                Return ResourceManager.GetString("CompanyNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompanyNote() As String
            Get
                Return ResourceManager.GetString("CompanyNote", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompanyPercent() As String
            Get
                Return ResourceManager.GetString("CompanyPercent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompanyPhone() As String
            Get
                Return ResourceManager.GetString("CompanyPhone", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompEName() As String
            Get
                Return ResourceManager.GetString("CompEName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompID() As String
            Get
                Return ResourceManager.GetString("CompID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property compInfo() As String
            Get
                Return ResourceManager.GetString("compInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CompName() As String
            Get
                Return ResourceManager.GetString("CompName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ComprehensiveReport() As String
            Get
                Return ResourceManager.GetString("ComprehensiveReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ComputerName() As String
            Get
                Return ResourceManager.GetString("ComputerName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ComsinValue() As String
            Get
                Return ResourceManager.GetString("ComsinValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cond() As String
            Get
                Return ResourceManager.GetString("Cond", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Condition() As String
            Get
                Return ResourceManager.GetString("Condition", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ConditionName() As String
            Get
                Return ResourceManager.GetString("ConditionName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ConditionNo() As String
            Get
                Return ResourceManager.GetString("ConditionNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CondNo() As String
            Get
                Return ResourceManager.GetString("CondNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactEmail() As String
            Get
                Return ResourceManager.GetString("ContactEmail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactMobile() As String
            Get
                Return ResourceManager.GetString("ContactMobile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactSSN() As String
            Get
                Return ResourceManager.GetString("ContactSSN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContractDate() As String
            Get
                Return ResourceManager.GetString("ContractDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContractGroup() As String
            Get
                Return ResourceManager.GetString("ContractGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContractValue() As String
            Get
                Return ResourceManager.GetString("ContractValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ConversionFactor() As String
            Get
                Return ResourceManager.GetString("ConversionFactor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ConvQty() As String
            Get
                Return ResourceManager.GetString("ConvQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ConvUnitName() As String
            Get
                Return ResourceManager.GetString("ConvUnitName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CookerReport() As String
            Get
                Return ResourceManager.GetString("CookerReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Copies() As String
            Get
                Return ResourceManager.GetString("Copies", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CopiesCount() As String
            Get
                Return ResourceManager.GetString("CopiesCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CopyRight() As String
            Get
                Return ResourceManager.GetString("CopyRight", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cost() As String
            Get
                Return ResourceManager.GetString("Cost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CostBalance() As String
            Get
                Return ResourceManager.GetString("CostBalance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CostBarcode() As String
            Get
                Return ResourceManager.GetString("CostBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CostCalc() As String
            Get
                Return ResourceManager.GetString("CostCalc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CostPrice() As String
            Get
                Return ResourceManager.GetString("CostPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CostWithOutTax() As String
            Get
                Return ResourceManager.GetString("CostWithOutTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CountItemAllSales() As String
            Get
                Return ResourceManager.GetString("CountItemAllSales", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CountItemInv() As String
            Get
                Return ResourceManager.GetString("CountItemInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CountOfAddTable() As String
            Get
                Return ResourceManager.GetString("CountOfAddTable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CountOfCopies() As String
            Get
                Return ResourceManager.GetString("CountOfCopies", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CountOpenCash() As String
            Get
                Return ResourceManager.GetString("CountOpenCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CountryName() As String
            Get
                Return ResourceManager.GetString("CountryName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreateDate() As String
            Get
                Return ResourceManager.GetString("CreateDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Credit() As String
            Get
                Return ResourceManager.GetString("Credit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreditAmount() As String
            Get
                Return ResourceManager.GetString("CreditAmount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreditCard() As String
            Get
                Return ResourceManager.GetString("CreditCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property creditCardP() As String
            Get
                Return ResourceManager.GetString("creditCardP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreditCust() As String
            Get
                Return ResourceManager.GetString("CreditCust", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreditCustomer() As String
            Get
                Return ResourceManager.GetString("CreditCustomer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreditDays() As String
            Get
                Return ResourceManager.GetString("CreditDays", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CrediteAmount() As String
            Get
                Return ResourceManager.GetString("CrediteAmount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreditLimit() As String
            Get
                Return ResourceManager.GetString("CreditLimit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreditReport() As String
            Get
                Return ResourceManager.GetString("CreditReport", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreditReportA4() As String
            Get
                Return ResourceManager.GetString("CreditReportA4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreditSup() As String
            Get
                Return ResourceManager.GetString("CreditSup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CteditPoints() As String
            Get
                Return ResourceManager.GetString("CteditPoints", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CuntryBorn() As String
            Get
                Return ResourceManager.GetString("CuntryBorn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurancyPointCount() As String
            Get
                Return ResourceManager.GetString("CurancyPointCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurencyNo() As String
            Get
                Return ResourceManager.GetString("CurencyNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Curr() As String
            Get
                Return ResourceManager.GetString("Curr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrancyNo() As String
            Get
                Return ResourceManager.GetString("CurrancyNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrancySetting() As String
            Get
                Return ResourceManager.GetString("CurrancySetting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrCollectEnName() As String
            Get
                Return ResourceManager.GetString("CurrCollectEnName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Currency() As String
            Get
                Return ResourceManager.GetString("Currency", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Currency1() As String
            Get
                Return ResourceManager.GetString("Currency1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrencyCode() As String
            Get
                Return ResourceManager.GetString("CurrencyCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrencyLocal() As String
            Get
                Return ResourceManager.GetString("CurrencyLocal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrencyName() As String
            Get
                Return ResourceManager.GetString("CurrencyName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrencyValue() As String
            Get
                Return ResourceManager.GetString("CurrencyValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrEnName() As String
            Get
                Return ResourceManager.GetString("CurrEnName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrentCount() As String
            Get
                Return ResourceManager.GetString("CurrentCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrentOdometer() As String
            Get
                Return ResourceManager.GetString("CurrentOdometer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrentQnty() As String
            Get
                Return ResourceManager.GetString("CurrentQnty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrentQty() As String
            Get
                Return ResourceManager.GetString("CurrentQty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrentValue() As String
            Get
                Return ResourceManager.GetString("CurrentValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrentValue1() As String
            Get
                Return ResourceManager.GetString("CurrentValue1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurReturn1() As String
            Get
                Return ResourceManager.GetString("CurReturn1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurReturn2() As String
            Get
                Return ResourceManager.GetString("CurReturn2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrPortEnName() As String
            Get
                Return ResourceManager.GetString("CurrPortEnName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CusLang() As String
            Get
                Return ResourceManager.GetString("CusLang", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CusPrinter() As String
            Get
                Return ResourceManager.GetString("CusPrinter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CusReports() As String
            Get
                Return ResourceManager.GetString("CusReports", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cust() As String
            Get
                Return ResourceManager.GetString("Cust", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustAddress() As String
            Get
                Return ResourceManager.GetString("CustAddress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustCard() As String
            Get
                Return ResourceManager.GetString("CustCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustCards() As String
            Get
                Return ResourceManager.GetString("CustCards", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustCase() As String
            Get
                Return ResourceManager.GetString("CustCase", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustClientIdentifier() As String
            Get
                Return ResourceManager.GetString("CustClientIdentifier", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustCompNationalNo() As String
            Get
                Return ResourceManager.GetString("CustCompNationalNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustCreditLimit() As String
            Get
                Return ResourceManager.GetString("CustCreditLimit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustDefine() As String
            Get
                Return ResourceManager.GetString("CustDefine", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustDiscountPer() As String
            Get
                Return ResourceManager.GetString("CustDiscountPer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustEmail() As String
            Get
                Return ResourceManager.GetString("CustEmail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustFax() As String
            Get
                Return ResourceManager.GetString("CustFax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustGift() As String
            Get
                Return ResourceManager.GetString("CustGift", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustGroup() As String
            Get
                Return ResourceManager.GetString("CustGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustID() As String
            Get
                Return ResourceManager.GetString("CustID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustMantinance() As String
            Get
                Return ResourceManager.GetString("CustMantinance", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustName() As String
            Get
                Return ResourceManager.GetString("CustName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustName1() As String
            Get
                Return ResourceManager.GetString("CustName1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustNo() As String
            Get
                Return ResourceManager.GetString("CustNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustNote() As String
            Get
                Return ResourceManager.GetString("CustNote", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Customer() As String
            Get
                Return ResourceManager.GetString("Customer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustomerChoose() As String
            Get
                Return ResourceManager.GetString("CustomerChoose", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustomerFontSize() As String
            Get
                Return ResourceManager.GetString("CustomerFontSize", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustomerGroup() As String
            Get
                Return ResourceManager.GetString("CustomerGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustomerName() As String
            Get
                Return ResourceManager.GetString("CustomerName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustomerPercent() As String
            Get
                Return ResourceManager.GetString("CustomerPercent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property customerSales() As String
            Get
                Return ResourceManager.GetString("customerSales", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Customsfees() As String
            Get
                Return ResourceManager.GetString("Customsfees", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustPaymentType() As String
            Get
                Return ResourceManager.GetString("CustPaymentType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustPhone() As String
            Get
                Return ResourceManager.GetString("CustPhone", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustRegisterDate() As String
            Get
                Return ResourceManager.GetString("CustRegisterDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustSalePrice() As String
            Get
                Return ResourceManager.GetString("CustSalePrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustStartContract() As String
            Get
                Return ResourceManager.GetString("CustStartContract", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustStatus() As String
            Get
                Return ResourceManager.GetString("CustStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustSupplierEmail() As String
            Get
                Return ResourceManager.GetString("CustSupplierEmail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustSupplierInfo() As String
            Get
                Return ResourceManager.GetString("CustSupplierInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustSupplierMobileNo() As String
            Get
                Return ResourceManager.GetString("CustSupplierMobileNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustSupplierName() As String
            Get
                Return ResourceManager.GetString("CustSupplierName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustSupplierNationalNo() As String
            Get
                Return ResourceManager.GetString("CustSupplierNationalNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustTax() As String
            Get
                Return ResourceManager.GetString("CustTax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustTotalPurchase() As String
            Get
                Return ResourceManager.GetString("CustTotalPurchase", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CustTree() As String
            Get
                Return ResourceManager.GetString("CustTree", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CVV2() As String
            Get
                Return ResourceManager.GetString("CVV2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DailyReportToSalesProducts() As String
            Get
                Return ResourceManager.GetString("DailyReportToSalesProducts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DailyReportTotalSalesByUsers() As String
            Get
                Return ResourceManager.GetString("DailyReportTotalSalesByUsers", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DatabaseName() As String
            Get
                Return ResourceManager.GetString("DatabaseName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DataGridGift() As String
            Get
                Return ResourceManager.GetString("DataGridGift", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Date1() As String
            Get
                Return ResourceManager.GetString("Date1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Date2() As String
            Get
                Return ResourceManager.GetString("Date2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateAction() As String
            Get
                Return ResourceManager.GetString("DateAction", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateBegin() As String
            Get
                Return ResourceManager.GetString("DateBegin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateDayCount() As String
            Get
                Return ResourceManager.GetString("DateDayCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateInv() As String
            Get
                Return ResourceManager.GetString("DateInv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateNow() As String
            Get
                Return ResourceManager.GetString("DateNow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DatePermiums() As String
            Get
                Return ResourceManager.GetString("DatePermiums", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateTomorow() As String
            Get
                Return ResourceManager.GetString("DateTomorow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DayChart() As String
            Get
                Return ResourceManager.GetString("DayChart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DayCount() As String
            Get
                Return ResourceManager.GetString("DayCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DayPreChart() As String
            Get
                Return ResourceManager.GetString("DayPreChart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DBName() As String
            Get
                Return ResourceManager.GetString("DBName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DbNameSetting() As String
            Get
                Return ResourceManager.GetString("DbNameSetting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DbNm() As String
            Get
                Return ResourceManager.GetString("DbNm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DbPass() As String
            Get
                Return ResourceManager.GetString("DbPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DebtCount() As String
            Get
                Return ResourceManager.GetString("DebtCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DebtRoof() As String
            Get
                Return ResourceManager.GetString("DebtRoof", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DedOfExp() As String
            Get
                Return ResourceManager.GetString("DedOfExp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Default1() As String
            Get
                Return ResourceManager.GetString("Default1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Defaultinvoice() As String
            Get
                Return ResourceManager.GetString("Defaultinvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DelAouto() As String
            Get
                Return ResourceManager.GetString("DelAouto", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DelaySplash() As String
            Get
                Return ResourceManager.GetString("DelaySplash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DelBlack() As String
            Get
                Return ResourceManager.GetString("DelBlack", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DelCasher() As String
            Get
                Return ResourceManager.GetString("DelCasher", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DelegateName() As String
            Get
                Return ResourceManager.GetString("DelegateName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Delete() As String
            Get
                Return ResourceManager.GetString("Delete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteBarcode() As String
            Get
                Return ResourceManager.GetString("DeleteBarcode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteDisplayScreenImage() As String
            Get
                Return ResourceManager.GetString("DeleteDisplayScreenImage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteImage() As String
            Get
                Return ResourceManager.GetString("DeleteImage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteItemOfGrid() As String
            Get
                Return ResourceManager.GetString("DeleteItemOfGrid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteItems() As String
            Get
                Return ResourceManager.GetString("DeleteItems", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteLogo() As String
            Get
                Return ResourceManager.GetString("DeleteLogo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteLogoProductPanel() As String
            Get
                Return ResourceManager.GetString("DeleteLogoProductPanel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteOldProducts() As String
            Get
                Return ResourceManager.GetString("DeleteOldProducts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteQtyProdect() As String
            Get
                Return ResourceManager.GetString("DeleteQtyProdect", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteZeroCost() As String
            Get
                Return ResourceManager.GetString("DeleteZeroCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteZeroQuantity() As String
            Get
                Return ResourceManager.GetString("DeleteZeroQuantity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DelevaryValue() As String
            Get
                Return ResourceManager.GetString("DelevaryValue", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleveryCost() As String
            Get
                Return ResourceManager.GetString("DeleveryCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Deleviry() As String
            Get
                Return ResourceManager.GetString("Deleviry", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleviryPend() As String
            Get
                Return ResourceManager.GetString("DeleviryPend", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DelFromDate() As String
            Get
                Return ResourceManager.GetString("DelFromDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Delivery() As String
            Get
                Return ResourceManager.GetString("Delivery", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Delivery2() As String
            Get
                Return ResourceManager.GetString("Delivery2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeliveryCompany() As String
            Get
                Return ResourceManager.GetString("DeliveryCompany", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeliveryCost() As String
            Get
                Return ResourceManager.GetString("DeliveryCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeliveryLanguage() As String
            Get
                Return ResourceManager.GetString("DeliveryLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeliveryNumberofCopy() As String
            Get
                Return ResourceManager.GetString("DeliveryNumberofCopy", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
