Namespace My.Resources

    Partial Friend Module FrResources

        '''<summary>
        '''  Looks up a localized string similar to Card.
        '''</summary>
        Friend ReadOnly Property Card() As String
            Get
                Return ResourceManager.GetString("Card", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Card NO.
        '''</summary>
        Friend ReadOnly Property CardNo() As String
            Get
                Return ResourceManager.GetString("CardNo", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Card No Renewed.
        '''</summary>
        Friend ReadOnly Property CardNoRenewed() As String
            Get
                Return ResourceManager.GetString("CardNoRenewed", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Card Number.
        '''</summary>
        Friend ReadOnly Property CardNumber() As String
            Get
                Return ResourceManager.GetString("CardNumber", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Car Informations.
        '''</summary>
        Friend ReadOnly Property CarInformations() As String
            Get
                Return ResourceManager.GetString("CarInformations", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to CAR NO.
        '''</summary>
        Friend ReadOnly Property CarNo() As String
            Get
                Return ResourceManager.GetString("CarNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to E?.
        '''</summary>
        Friend ReadOnly Property CarrencySymbol() As String
            Get
                Return ResourceManager.GetString("CarrencySymbol", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Car Type.
        '''</summary>
        Friend ReadOnly Property CarType() As String
            Get
                Return ResourceManager.GetString("CarType", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to CASH.
        '''</summary>
        Friend ReadOnly Property Cash() As String
            Get
                Return ResourceManager.GetString("Cash", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cash.
        '''</summary>
        Friend ReadOnly Property Cash1() As String
            Get
                Return ResourceManager.GetString("Cash1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Casheir.
        '''</summary>
        Friend ReadOnly Property Casheir() As String
            Get
                Return ResourceManager.GetString("Casheir", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Casher.
        '''</summary>
        Friend ReadOnly Property Casher() As String
            Get
                Return ResourceManager.GetString("Casher", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Casherir.
        '''</summary>
        Friend ReadOnly Property Casherir() As String
            Get
                Return ResourceManager.GetString("Casherir", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to CASH ID.
        '''</summary>
        Friend ReadOnly Property CashID() As String
            Get
                Return ResourceManager.GetString("CashID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cashier.
        '''</summary>
        Friend ReadOnly Property Cashier() As String
            Get
                Return ResourceManager.GetString("Cashier", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cashier Name.
        '''</summary>
        Friend ReadOnly Property CashierName() As String
            Get
                Return ResourceManager.GetString("CashierName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cash In Branches.
        '''</summary>
        Friend ReadOnly Property CashInBranches() As String
            Get
                Return ResourceManager.GetString("CashInBranches", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Cash In Sondooq.
        '''</summary>
        Friend ReadOnly Property CashInSondooq() As String
            Get
                Return ResourceManager.GetString("CashInSondooq", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cash Name .
        '''</summary>
        Friend ReadOnly Property CashName() As String
            Get
                Return ResourceManager.GetString("CashName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cash Pay.
        '''</summary>
        Friend ReadOnly Property CashPay() As String
            Get
                Return ResourceManager.GetString("CashPay", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cash Point.
        '''</summary>
        Friend ReadOnly Property CashPoint() As String
            Get
                Return ResourceManager.GetString("CashPoint", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Ý‰Ž.
        '''</summary>
        Friend ReadOnly Property CashPre() As String
            Get
                Return ResourceManager.GetString("CashPre", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cash.
        '''</summary>
        Friend ReadOnly Property CashPre1() As String
            Get
                Return ResourceManager.GetString("CashPre1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cash Printer.
        '''</summary>
        Friend ReadOnly Property CashPrinter() As String
            Get
                Return ResourceManager.GetString("CashPrinter", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cash Value.
        '''</summary>
        Friend ReadOnly Property CashValue() As String
            Get
                Return ResourceManager.GetString("CashValue", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cat Discount.
        '''</summary>
        Friend ReadOnly Property CatDiscount() As String
            Get
                Return ResourceManager.GetString("CatDiscount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Categories .
        '''</summary>
        Friend ReadOnly Property Categories() As String
            Get
                Return ResourceManager.GetString("Categories", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Categ . NO.
        '''</summary>
        Friend ReadOnly Property CatNo() As String
            Get
                Return ResourceManager.GetString("CatNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cat. Return.
        '''</summary>
        Friend ReadOnly Property CatReturn() As String
            Get
                Return ResourceManager.GetString("CatReturn", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cat Sales.
        '''</summary>
        Friend ReadOnly Property CatSales() As String
            Get
                Return ResourceManager.GetString("CatSales", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Cat Status.
        '''</summary>
        Friend ReadOnly Property CatStatus() As String
            Get
                Return ResourceManager.GetString("CatStatus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to CatSub N.
        '''</summary>
        Friend ReadOnly Property CatSubNo() As String
            Get
                Return ResourceManager.GetString("CatSubNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to CHANGE.
        '''</summary>
        Friend ReadOnly Property Change() As String
            Get
                Return ResourceManager.GetString("Change", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Change Color.
        '''</summary>
        Friend ReadOnly Property ChangeColor() As String
            Get
                Return ResourceManager.GetString("ChangeColor", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Change Item Qty.
        '''</summary>
        Friend ReadOnly Property ChangeItemQty() As String
            Get
                Return ResourceManager.GetString("ChangeItemQty", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Change Order Display.
        '''</summary>
        Friend ReadOnly Property ChangeOrderDisplay() As String
            Get
                Return ResourceManager.GetString("ChangeOrderDisplay", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Change Permissions.
        '''</summary>
        Friend ReadOnly Property ChangePermitions() As String
            Get
                Return ResourceManager.GetString("ChangePermitions", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Price.
        '''</summary>
        Friend ReadOnly Property ChangePrice() As String
            Get
                Return ResourceManager.GetString("ChangePrice", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Quantity.
        '''</summary>
        Friend ReadOnly Property changeQty() As String
            Get
                Return ResourceManager.GetString("changeQty", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Price.
        '''</summary>
        Friend ReadOnly Property ChangeSalePrice() As String
            Get
                Return ResourceManager.GetString("ChangeSalePrice", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Change Sale Price.
        '''</summary>
        Friend ReadOnly Property ChangeSalePricePass() As String
            Get
                Return ResourceManager.GetString("ChangeSalePricePass", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Change Total.
        '''</summary>
        Friend ReadOnly Property ChangeTotal() As String
            Get
                Return ResourceManager.GetString("ChangeTotal", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Change Visa.
        '''</summary>
        Friend ReadOnly Property ChangeVisa() As String
            Get
                Return ResourceManager.GetString("ChangeVisa", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Check.
        '''</summary>
        Friend ReadOnly Property Check() As String
            Get
                Return ResourceManager.GetString("Check", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Check IN.
        '''</summary>
        Friend ReadOnly Property CheckIn() As String
            Get
                Return ResourceManager.GetString("CheckIn", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Check Liences.
        '''</summary>
        Friend ReadOnly Property checkLinces() As String
            Get
                Return ResourceManager.GetString("checkLinces", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Check No.
        '''</summary>
        Friend ReadOnly Property CheckNo() As String
            Get
                Return ResourceManager.GetString("CheckNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Check OUT.
        '''</summary>
        Friend ReadOnly Property CheckOut() As String
            Get
                Return ResourceManager.GetString("CheckOut", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Check System Date.
        '''</summary>
        Friend ReadOnly Property CheckSysDate() As String
            Get
                Return ResourceManager.GetString("CheckSysDate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cheq Date.
        '''</summary>
        Friend ReadOnly Property CheqDate() As String
            Get
                Return ResourceManager.GetString("CheqDate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cheq Status.
        '''</summary>
        Friend ReadOnly Property CheqStatus() As String
            Get
                Return ResourceManager.GetString("CheqStatus", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cheque.
        '''</summary>
        Friend ReadOnly Property Cheque() As String
            Get
                Return ResourceManager.GetString("Cheque", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cheque.
        '''</summary>
        Friend ReadOnly Property Cheque1() As String
            Get
                Return ResourceManager.GetString("Cheque1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cheque Book.
        '''</summary>
        Friend ReadOnly Property ChequeBook() As String
            Get
                Return ResourceManager.GetString("ChequeBook", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cheque Book No.
        '''</summary>
        Friend ReadOnly Property ChequeBookNo() As String
            Get
                Return ResourceManager.GetString("ChequeBookNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cheque NO.
        '''</summary>
        Friend ReadOnly Property ChequeNo() As String
            Get
                Return ResourceManager.GetString("ChequeNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Choose One Of These Options:.
        '''</summary>
        Friend ReadOnly Property ChoosPrint() As String
            Get
                Return ResourceManager.GetString("ChoosPrint", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Chose Item.
        '''</summary>
        Friend ReadOnly Property ChoseItems() As String
            Get
                Return ResourceManager.GetString("ChoseItems", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to City.
        '''</summary>
        Friend ReadOnly Property City() As String
            Get
                Return ResourceManager.GetString("City", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Clear.
        '''</summary>
        Friend ReadOnly Property Clear() As String
            Get
                Return ResourceManager.GetString("Clear", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Clearance.
        '''</summary>
        Friend ReadOnly Property Clearance() As String
            Get
                Return ResourceManager.GetString("Clearance", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Clear Items.
        '''</summary>
        Friend ReadOnly Property ClearItems() As String
            Get
                Return ResourceManager.GetString("ClearItems", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Client ID.
        '''</summary>
        Friend ReadOnly Property ClientID() As String
            Get
                Return ResourceManager.GetString("ClientID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Close.
        '''</summary>
        Friend ReadOnly Property Close() As String
            Get
                Return ResourceManager.GetString("Close", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Close Account.
        '''</summary>
        Friend ReadOnly Property CloseAccount() As String
            Get
                Return ResourceManager.GetString("CloseAccount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Close Auto.
        '''</summary>
        Friend ReadOnly Property CloseAuto() As String
            Get
                Return ResourceManager.GetString("CloseAuto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Close Hidden.
        '''</summary>
        Friend ReadOnly Property CloseHidden() As String
            Get
                Return ResourceManager.GetString("CloseHidden", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Close Light Code.
        '''</summary>
        Friend ReadOnly Property CloseLightCode() As String
            Get
                Return ResourceManager.GetString("CloseLightCode", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Close Table or Order.
        '''</summary>
        Friend ReadOnly Property CloseTableorOrder() As String
            Get
                Return ResourceManager.GetString("CloseTableorOrder", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Code.
        '''</summary>
        Friend ReadOnly Property Code() As String
            Get
                Return ResourceManager.GetString("Code", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Code.
        '''</summary>
        Friend ReadOnly Property Code1() As String
            Get
                Return ResourceManager.GetString("Code1", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Code Barcode.
        '''</summary>
        Friend ReadOnly Property codeBarcode() As String
            Get
                Return ResourceManager.GetString("codeBarcode", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Code Close Table.
        '''</summary>
        Friend ReadOnly Property CodeCloseTable() As String
            Get
                Return ResourceManager.GetString("CodeCloseTable", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Code Open Table.
        '''</summary>
        Friend ReadOnly Property CodeOpenTable() As String
            Get
                Return ResourceManager.GetString("CodeOpenTable", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Barcode.
        '''</summary>
        Friend ReadOnly Property Col_Barcod() As String
            Get
                Return ResourceManager.GetString("Col_Barcod", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Prodect Name.
        '''</summary>
        Friend ReadOnly Property Col_ProdectName() As String
            Get
                Return ResourceManager.GetString("Col_ProdectName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Barcode.
        '''</summary>
        Friend ReadOnly Property Column1() As String
            Get
                Return ResourceManager.GetString("Column1", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Barcode.
        '''</summary>
        Friend ReadOnly Property Column2() As String
            Get
                Return ResourceManager.GetString("Column2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Barcode.
        '''</summary>
        Friend ReadOnly Property Column4() As String
            Get
                Return ResourceManager.GetString("Column4", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Combo Qty.
        '''</summary>
        Friend ReadOnly Property ComboQty() As String
            Get
                Return ResourceManager.GetString("ComboQty", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Com Categories.
        '''</summary>
        Friend ReadOnly Property ComCategories() As String
            Get
                Return ResourceManager.GetString("ComCategories", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Commision Per.
        '''</summary>
        Friend ReadOnly Property CommisionPer() As String
            Get
                Return ResourceManager.GetString("CommisionPer", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Commission Value.
        '''</summary>
        Friend ReadOnly Property CommissionValue() As String
            Get
                Return ResourceManager.GetString("CommissionValue", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Comp Add.
        '''</summary>
        Friend ReadOnly Property CompAdd() As String
            Get
                Return ResourceManager.GetString("CompAdd", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Comp A Name.
        '''</summary>
        Friend ReadOnly Property CompAName() As String
            Get
                Return ResourceManager.GetString("CompAName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Comp AName SA.
        '''</summary>
        Friend ReadOnly Property CompANameSA() As String
            Get
                Return ResourceManager.GetString("CompANameSA", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Company.
        '''</summary>
        Friend ReadOnly Property Company() As String
            Get
                Return ResourceManager.GetString("Company", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Company Acc.
        '''</summary>
        Friend ReadOnly Property CompanyAcc() As String
            Get
                Return ResourceManager.GetString("CompanyAcc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Company Info Setting.
        '''</summary>
        Friend ReadOnly Property CompanyInfoSetting() As String
            Get
                Return ResourceManager.GetString("CompanyInfoSetting", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Company Name.
        '''</summary>
        Friend ReadOnly Property CompanyName() As String
            Get
                Return ResourceManager.GetString("CompanyName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Company Name.
        '''</summary>
        Friend ReadOnly Property CompanyName1() As String
            Get
                Return ResourceManager.GetString("CompanyName1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Company NO.
        '''</summary>
        Friend ReadOnly Property CompanyNo() As String
            Get
                Return ResourceManager.GetString("CompanyNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Company Note.
        '''</summary>
        Friend ReadOnly Property CompanyNote() As String
            Get
                Return ResourceManager.GetString("CompanyNote", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Company Percent.
        '''</summary>
        Friend ReadOnly Property CompanyPercent() As String
            Get
                Return ResourceManager.GetString("CompanyPercent", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Company Phone.
        '''</summary>
        Friend ReadOnly Property CompanyPhone() As String
            Get
                Return ResourceManager.GetString("CompanyPhone", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Comp E Name.
        '''</summary>
        Friend ReadOnly Property CompEName() As String
            Get
                Return ResourceManager.GetString("CompEName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Company ID.
        '''</summary>
        Friend ReadOnly Property CompID() As String
            Get
                Return ResourceManager.GetString("CompID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Info.
        '''</summary>
        Friend ReadOnly Property compInfo() As String
            Get
                Return ResourceManager.GetString("compInfo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Comp Name.
        '''</summary>
        Friend ReadOnly Property CompName() As String
            Get
                Return ResourceManager.GetString("CompName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Comprehensive Report.
        '''</summary>
        Friend ReadOnly Property ComprehensiveReport() As String
            Get
                Return ResourceManager.GetString("ComprehensiveReport", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Computer Name.
        '''</summary>
        Friend ReadOnly Property ComputerName() As String
            Get
                Return ResourceManager.GetString("ComputerName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Comsin Value.
        '''</summary>
        Friend ReadOnly Property ComsinValue() As String
            Get
                Return ResourceManager.GetString("ComsinValue", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cond.
        '''</summary>
        Friend ReadOnly Property Cond() As String
            Get
                Return ResourceManager.GetString("Cond", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Condition.
        '''</summary>
        Friend ReadOnly Property Condition() As String
            Get
                Return ResourceManager.GetString("Condition", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Condition NAME.
        '''</summary>
        Friend ReadOnly Property ConditionName() As String
            Get
                Return ResourceManager.GetString("ConditionName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Condition NO.
        '''</summary>
        Friend ReadOnly Property ConditionNo() As String
            Get
                Return ResourceManager.GetString("ConditionNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cond. NO.
        '''</summary>
        Friend ReadOnly Property CondNo() As String
            Get
                Return ResourceManager.GetString("CondNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Contact Email.
        '''</summary>
        Friend ReadOnly Property ContactEmail() As String
            Get
                Return ResourceManager.GetString("ContactEmail", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Contact Mobile.
        '''</summary>
        Friend ReadOnly Property ContactMobile() As String
            Get
                Return ResourceManager.GetString("ContactMobile", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Contact SSN.
        '''</summary>
        Friend ReadOnly Property ContactSSN() As String
            Get
                Return ResourceManager.GetString("ContactSSN", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Contract Date.
        '''</summary>
        Friend ReadOnly Property ContractDate() As String
            Get
                Return ResourceManager.GetString("ContractDate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Contract Group.
        '''</summary>
        Friend ReadOnly Property ContractGroup() As String
            Get
                Return ResourceManager.GetString("ContractGroup", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Contract Value.
        '''</summary>
        Friend ReadOnly Property ContractValue() As String
            Get
                Return ResourceManager.GetString("ContractValue", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Conversion Factor.
        '''</summary>
        Friend ReadOnly Property ConversionFactor() As String
            Get
                Return ResourceManager.GetString("ConversionFactor", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Conv Qty.
        '''</summary>
        Friend ReadOnly Property ConvQty() As String
            Get
                Return ResourceManager.GetString("ConvQty", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Conv Unit Name.
        '''</summary>
        Friend ReadOnly Property ConvUnitName() As String
            Get
                Return ResourceManager.GetString("ConvUnitName", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Cooker Report.
        '''</summary>
        Friend ReadOnly Property CookerReport() As String
            Get
                Return ResourceManager.GetString("CookerReport", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Copies.
        '''</summary>
        Friend ReadOnly Property Copies() As String
            Get
                Return ResourceManager.GetString("Copies", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Copies Count.
        '''</summary>
        Friend ReadOnly Property CopiesCount() As String
            Get
                Return ResourceManager.GetString("CopiesCount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to CopyRight.
        '''</summary>
        Friend ReadOnly Property CopyRight() As String
            Get
                Return ResourceManager.GetString("CopyRight", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cost.
        '''</summary>
        Friend ReadOnly Property Cost() As String
            Get
                Return ResourceManager.GetString("Cost", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cost Balance.
        '''</summary>
        Friend ReadOnly Property CostBalance() As String
            Get
                Return ResourceManager.GetString("CostBalance", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cost Barcode.
        '''</summary>
        Friend ReadOnly Property CostBarcode() As String
            Get
                Return ResourceManager.GetString("CostBarcode", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Cost Calc.
        '''</summary>
        Friend ReadOnly Property CostCalc() As String
            Get
                Return ResourceManager.GetString("CostCalc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cost Price.
        '''</summary>
        Friend ReadOnly Property CostPrice() As String
            Get
                Return ResourceManager.GetString("CostPrice", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cost With Out Tax.
        '''</summary>
        Friend ReadOnly Property CostWithOutTax() As String
            Get
                Return ResourceManager.GetString("CostWithOutTax", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Count Item All Sales.
        '''</summary>
        Friend ReadOnly Property CountItemAllSales() As String
            Get
                Return ResourceManager.GetString("CountItemAllSales", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Count Item Inv.
        '''</summary>
        Friend ReadOnly Property CountItemInv() As String
            Get
                Return ResourceManager.GetString("CountItemInv", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Count Of AddTable.
        '''</summary>
        Friend ReadOnly Property CountOfAddTable() As String
            Get
                Return ResourceManager.GetString("CountOfAddTable", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Count Of Copies.
        '''</summary>
        Friend ReadOnly Property CountOfCopies() As String
            Get
                Return ResourceManager.GetString("CountOfCopies", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Count Open Cash.
        '''</summary>
        Friend ReadOnly Property CountOpenCash() As String
            Get
                Return ResourceManager.GetString("CountOpenCash", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Counter Name.
        '''</summary>
        Friend ReadOnly Property CountryName() As String
            Get
                Return ResourceManager.GetString("CountryName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Create Date.
        '''</summary>
        Friend ReadOnly Property CreateDate() As String
            Get
                Return ResourceManager.GetString("CreateDate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Credit.
        '''</summary>
        Friend ReadOnly Property Credit() As String
            Get
                Return ResourceManager.GetString("Credit", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Credit card.
        '''</summary>
        Friend ReadOnly Property Credit_card() As String
            Get
                Return ResourceManager.GetString("Credit card", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Credit Amount.
        '''</summary>
        Friend ReadOnly Property CreditAmount() As String
            Get
                Return ResourceManager.GetString("CreditAmount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Credit Card.
        '''</summary>
        Friend ReadOnly Property CreditCard() As String
            Get
                Return ResourceManager.GetString("CreditCard", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Credit &amp; Customers.
        '''</summary>
        Friend ReadOnly Property CreditCust() As String
            Get
                Return ResourceManager.GetString("CreditCust", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Credit Customer.
        '''</summary>
        Friend ReadOnly Property CreditCustomer() As String
            Get
                Return ResourceManager.GetString("CreditCustomer", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to période de crédit.
        '''</summary>
        Friend ReadOnly Property CreditDays() As String
            Get
                Return ResourceManager.GetString("CreditDays", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Credit Amount.
        '''</summary>
        Friend ReadOnly Property CrediteAmount() As String
            Get
                Return ResourceManager.GetString("CrediteAmount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Credit Limit.
        '''</summary>
        Friend ReadOnly Property CreditLimit() As String
            Get
                Return ResourceManager.GetString("CreditLimit", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Credit Report .
        '''</summary>
        Friend ReadOnly Property CreditReport() As String
            Get
                Return ResourceManager.GetString("CreditReport", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Credit Report A4.
        '''</summary>
        Friend ReadOnly Property CreditReportA4() As String
            Get
                Return ResourceManager.GetString("CreditReportA4", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to CREDIT_SUPPLIRE W/H.
        '''</summary>
        Friend ReadOnly Property CreditSup() As String
            Get
                Return ResourceManager.GetString("CreditSup", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cteditpoints.
        '''</summary>
        Friend ReadOnly Property CteditPoints() As String
            Get
                Return ResourceManager.GetString("CteditPoints", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cuntry Born.
        '''</summary>
        Friend ReadOnly Property CuntryBorn() As String
            Get
                Return ResourceManager.GetString("CuntryBorn", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Curancy Point Count.
        '''</summary>
        Friend ReadOnly Property CurancyPointCount() As String
            Get
                Return ResourceManager.GetString("CurancyPointCount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Curency No.
        '''</summary>
        Friend ReadOnly Property CurencyNo() As String
            Get
                Return ResourceManager.GetString("CurencyNo", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Curr.
        '''</summary>
        Friend ReadOnly Property Curr() As String
            Get
                Return ResourceManager.GetString("Curr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to CurrancyNo.
        '''</summary>
        Friend ReadOnly Property CurrancyNo() As String
            Get
                Return ResourceManager.GetString("CurrancyNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Currancy Setting.
        '''</summary>
        Friend ReadOnly Property CurrancySetting() As String
            Get
                Return ResourceManager.GetString("CurrancySetting", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Curr Collect EnName.
        '''</summary>
        Friend ReadOnly Property CurrCollectEnName() As String
            Get
                Return ResourceManager.GetString("CurrCollectEnName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Currency.
        '''</summary>
        Friend ReadOnly Property Currency() As String
            Get
                Return ResourceManager.GetString("Currency", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Currency.
        '''</summary>
        Friend ReadOnly Property Currency1() As String
            Get
                Return ResourceManager.GetString("Currency1", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Currency Code.
        '''</summary>
        Friend ReadOnly Property CurrencyCode() As String
            Get
                Return ResourceManager.GetString("CurrencyCode", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Currency Local.
        '''</summary>
        Friend ReadOnly Property CurrencyLocal() As String
            Get
                Return ResourceManager.GetString("CurrencyLocal", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Currancy Name.
        '''</summary>
        Friend ReadOnly Property CurrencyName() As String
            Get
                Return ResourceManager.GetString("CurrencyName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Currency Value.
        '''</summary>
        Friend ReadOnly Property CurrencyValue() As String
            Get
                Return ResourceManager.GetString("CurrencyValue", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Currancy E.Name.
        '''</summary>
        Friend ReadOnly Property CurrEnName() As String
            Get
                Return ResourceManager.GetString("CurrEnName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Current Count.
        '''</summary>
        Friend ReadOnly Property CurrentCount() As String
            Get
                Return ResourceManager.GetString("CurrentCount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Current Counter.
        '''</summary>
        Friend ReadOnly Property CurrentCounter() As String
            Get
                Return ResourceManager.GetString("CurrentCounter", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Delivery Date.
        '''</summary>
        Friend ReadOnly Property CurrentOdometer() As String
            Get
                Return ResourceManager.GetString("CurrentOdometer", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Current Qty.
        '''</summary>
        Friend ReadOnly Property CurrentQnty() As String
            Get
                Return ResourceManager.GetString("CurrentQnty", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Current Qnty.
        '''</summary>
        Friend ReadOnly Property CurrentQty() As String
            Get
                Return ResourceManager.GetString("CurrentQty", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to QNTY.
        '''</summary>
        Friend ReadOnly Property CurrentValue() As String
            Get
                Return ResourceManager.GetString("CurrentValue", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Currancy Value.
        '''</summary>
        Friend ReadOnly Property CurrentValue1() As String
            Get
                Return ResourceManager.GetString("CurrentValue1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Currancy.
        '''</summary>
        Friend ReadOnly Property CurReturn1() As String
            Get
                Return ResourceManager.GetString("CurReturn1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to BIRR.
        '''</summary>
        Friend ReadOnly Property CurReturn2() As String
            Get
                Return ResourceManager.GetString("CurReturn2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Currncy Or Part EN.
        '''</summary>
        Friend ReadOnly Property CurrPortEnName() As String
            Get
                Return ResourceManager.GetString("CurrPortEnName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer Lange.
        '''</summary>
        Friend ReadOnly Property CusLang() As String
            Get
                Return ResourceManager.GetString("CusLang", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Custom Printer.
        '''</summary>
        Friend ReadOnly Property CusPrinter() As String
            Get
                Return ResourceManager.GetString("CusPrinter", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Custom Reports.
        '''</summary>
        Friend ReadOnly Property CusReports() As String
            Get
                Return ResourceManager.GetString("CusReports", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust .
        '''</summary>
        Friend ReadOnly Property Cust() As String
            Get
                Return ResourceManager.GetString("Cust", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Address.
        '''</summary>
        Friend ReadOnly Property CustAddress() As String
            Get
                Return ResourceManager.GetString("CustAddress", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer Card.
        '''</summary>
        Friend ReadOnly Property CustCard() As String
            Get
                Return ResourceManager.GetString("CustCard", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer Cards.
        '''</summary>
        Friend ReadOnly Property CustCards() As String
            Get
                Return ResourceManager.GetString("CustCards", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Case.
        '''</summary>
        Friend ReadOnly Property CustCase() As String
            Get
                Return ResourceManager.GetString("CustCase", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Client Identifier.
        '''</summary>
        Friend ReadOnly Property CustClientIdentifier() As String
            Get
                Return ResourceManager.GetString("CustClientIdentifier", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Com NationalNo.
        '''</summary>
        Friend ReadOnly Property CustCompNationalNo() As String
            Get
                Return ResourceManager.GetString("CustCompNationalNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Credit Limit.
        '''</summary>
        Friend ReadOnly Property CustCreditLimit() As String
            Get
                Return ResourceManager.GetString("CustCreditLimit", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Define.
        '''</summary>
        Friend ReadOnly Property CustDefine() As String
            Get
                Return ResourceManager.GetString("CustDefine", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer Discount.
        '''</summary>
        Friend ReadOnly Property CustDiscountPer() As String
            Get
                Return ResourceManager.GetString("CustDiscountPer", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Email.
        '''</summary>
        Friend ReadOnly Property CustEmail() As String
            Get
                Return ResourceManager.GetString("CustEmail", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer Fax.
        '''</summary>
        Friend ReadOnly Property CustFax() As String
            Get
                Return ResourceManager.GetString("CustFax", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer Gift.
        '''</summary>
        Friend ReadOnly Property CustGift() As String
            Get
                Return ResourceManager.GetString("CustGift", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Group.
        '''</summary>
        Friend ReadOnly Property CustGroup() As String
            Get
                Return ResourceManager.GetString("CustGroup", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Group.
        '''</summary>
        Friend ReadOnly Property CustGroupPre() As String
            Get
                Return ResourceManager.GetString("CustGroupPre", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer ID.
        '''</summary>
        Friend ReadOnly Property CustID() As String
            Get
                Return ResourceManager.GetString("CustID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer Mantinance.
        '''</summary>
        Friend ReadOnly Property CustMantinance() As String
            Get
                Return ResourceManager.GetString("CustMantinance", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Cust Name.
        '''</summary>
        Friend ReadOnly Property CustName() As String
            Get
                Return ResourceManager.GetString("CustName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Name.
        '''</summary>
        Friend ReadOnly Property CustName1() As String
            Get
                Return ResourceManager.GetString("CustName1", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to CustNo.
        '''</summary>
        Friend ReadOnly Property CustNo() As String
            Get
                Return ResourceManager.GetString("CustNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customerr Note.
        '''</summary>
        Friend ReadOnly Property CustNote() As String
            Get
                Return ResourceManager.GetString("CustNote", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer.
        '''</summary>
        Friend ReadOnly Property Customer() As String
            Get
                Return ResourceManager.GetString("Customer", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer Choos.
        '''</summary>
        Friend ReadOnly Property CustomerChoose() As String
            Get
                Return ResourceManager.GetString("CustomerChoose", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to customer Font Size.
        '''</summary>
        Friend ReadOnly Property CustomerFontSize() As String
            Get
                Return ResourceManager.GetString("CustomerFontSize", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer Group.
        '''</summary>
        Friend ReadOnly Property CustomerGroup() As String
            Get
                Return ResourceManager.GetString("CustomerGroup", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer Name.
        '''</summary>
        Friend ReadOnly Property CustomerName() As String
            Get
                Return ResourceManager.GetString("CustomerName", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Customer Percent.
        '''</summary>
        Friend ReadOnly Property CustomerPercent() As String
            Get
                Return ResourceManager.GetString("CustomerPercent", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer Sales.
        '''</summary>
        Friend ReadOnly Property customerSales() As String
            Get
                Return ResourceManager.GetString("customerSales", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customs fees.
        '''</summary>
        Friend ReadOnly Property Customsfees() As String
            Get
                Return ResourceManager.GetString("Customsfees", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Payment Type.
        '''</summary>
        Friend ReadOnly Property CustPaymentType() As String
            Get
                Return ResourceManager.GetString("CustPaymentType", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Phone.
        '''</summary>
        Friend ReadOnly Property CustPhone() As String
            Get
                Return ResourceManager.GetString("CustPhone", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Phone No.
        '''</summary>
        Friend ReadOnly Property CustPhonNo() As String
            Get
                Return ResourceManager.GetString("CustPhonNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Register Date.
        '''</summary>
        Friend ReadOnly Property CustRegisterDate() As String
            Get
                Return ResourceManager.GetString("CustRegisterDate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer Sale Price.
        '''</summary>
        Friend ReadOnly Property CustSalePrice() As String
            Get
                Return ResourceManager.GetString("CustSalePrice", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Start Contract.
        '''</summary>
        Friend ReadOnly Property CustStartContract() As String
            Get
                Return ResourceManager.GetString("CustStartContract", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Status.
        '''</summary>
        Friend ReadOnly Property CustStatus() As String
            Get
                Return ResourceManager.GetString("CustStatus", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Customer &amp; Customers Email.
        '''</summary>
        Friend ReadOnly Property CustSupplierEmail() As String
            Get
                Return ResourceManager.GetString("CustSupplierEmail", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer &amp; CustomersInfo .
        '''</summary>
        Friend ReadOnly Property CustSupplierInfo() As String
            Get
                Return ResourceManager.GetString("CustSupplierInfo", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Customer &amp; CustomersMobileNo.
        '''</summary>
        Friend ReadOnly Property CustSupplierMobileNo() As String
            Get
                Return ResourceManager.GetString("CustSupplierMobileNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer &amp; CustomersName.
        '''</summary>
        Friend ReadOnly Property CustSupplierName() As String
            Get
                Return ResourceManager.GetString("CustSupplierName", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Supplir RegisterNo.
        '''</summary>
        Friend ReadOnly Property CustSupplierNationalNo() As String
            Get
                Return ResourceManager.GetString("CustSupplierNationalNo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Tax.
        '''</summary>
        Friend ReadOnly Property CustTax() As String
            Get
                Return ResourceManager.GetString("CustTax", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Cust Total Purchase.
        '''</summary>
        Friend ReadOnly Property CustTotalPurchase() As String
            Get
                Return ResourceManager.GetString("CustTotalPurchase", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to CustTree.
        '''</summary>
        Friend ReadOnly Property CustTree() As String
            Get
                Return ResourceManager.GetString("CustTree", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to /*    /* 
        '''-- =============================================
        '''-- Create date: <12-08-2023>
        '''-- =============================================
        '''CREATE PROCEDURE [dbo].[Cust_AccountInfo_s_All] &apos;&apos; # /*
        '''<XY01>
        '''       &apos; @CompNo int = 0,
        '''
        '''&apos; select 
        '''[ID]                           
        '''      ,[Code] 
        '''      ,isnull([Level1],&apos;&apos;)  Level1
        '''	   ,isnull([Level2],&apos;&apos;) Level2
        '''	   ,isnull([Level3],&apos;&apos;) Level3
        '''	   ,isnull([Level4],&apos;&apos;) Level4
        '''	    ,Isnull([Te [rest of string was truncated]&quot;;.
        '''</summary>
        Friend ReadOnly Property Custumer() As String
            Get
                Return ResourceManager.GetString("Custumer", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Customer .
        '''</summary>
        Friend ReadOnly Property CustumerPre() As String
            Get
                Return ResourceManager.GetString("CustumerPre", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to CVV2.
        '''</summary>
        Friend ReadOnly Property CVV2() As String
            Get
                Return ResourceManager.GetString("CVV2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to DAddress.
        '''</summary>
        Friend ReadOnly Property DAddress() As String
            Get
                Return ResourceManager.GetString("DAddress", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Daily Report To Sales Products.
        '''</summary>
        Friend ReadOnly Property DailyReportToSalesProducts() As String
            Get
                Return ResourceManager.GetString("DailyReportToSalesProducts", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Total Sales By Users, Daily Report.
        '''</summary>
        Friend ReadOnly Property DailyReportTotalSalesByUsers() As String
            Get
                Return ResourceManager.GetString("DailyReportTotalSalesByUsers", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Database Name.
        '''</summary>
        Friend ReadOnly Property DatabaseName() As String
            Get
                Return ResourceManager.GetString("DatabaseName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Data Grid Gift.
        '''</summary>
        Friend ReadOnly Property DataGridGift() As String
            Get
                Return ResourceManager.GetString("DataGridGift", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date 1.
        '''</summary>
        Friend ReadOnly Property Date1() As String
            Get
                Return ResourceManager.GetString("Date1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date2.
        '''</summary>
        Friend ReadOnly Property Date2() As String
            Get
                Return ResourceManager.GetString("Date2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date Action.
        '''</summary>
        Friend ReadOnly Property DateAction() As String
            Get
                Return ResourceManager.GetString("DateAction", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date Begin.
        '''</summary>
        Friend ReadOnly Property DateBegin() As String
            Get
                Return ResourceManager.GetString("DateBegin", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Day Count.
        '''</summary>
        Friend ReadOnly Property DateDayCount() As String
            Get
                Return ResourceManager.GetString("DateDayCount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date Inv.
        '''</summary>
        Friend ReadOnly Property DateInv() As String
            Get
                Return ResourceManager.GetString("DateInv", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date Now.
        '''</summary>
        Friend ReadOnly Property DateNow() As String
            Get
                Return ResourceManager.GetString("DateNow", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date Permiums.
        '''</summary>
        Friend ReadOnly Property DatePermiums() As String
            Get
                Return ResourceManager.GetString("DatePermiums", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Date Tomorow.
        '''</summary>
        Friend ReadOnly Property DateTomorow() As String
            Get
                Return ResourceManager.GetString("DateTomorow", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Daychart.
        '''</summary>
        Friend ReadOnly Property DayChart() As String
            Get
                Return ResourceManager.GetString("DayChart", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Day Count.
        '''</summary>
        Friend ReadOnly Property DayCount() As String
            Get
                Return ResourceManager.GetString("DayCount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Day PreChart.
        '''</summary>
        Friend ReadOnly Property DayPreChart() As String
            Get
                Return ResourceManager.GetString("DayPreChart", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to DB Name.
        '''</summary>
        Friend ReadOnly Property DBName() As String
            Get
                Return ResourceManager.GetString("DBName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to DB Name Setting.
        '''</summary>
        Friend ReadOnly Property DbNameSetting() As String
            Get
                Return ResourceManager.GetString("DbNameSetting", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to DbNm.
        '''</summary>
        Friend ReadOnly Property DbNm() As String
            Get
                Return ResourceManager.GetString("DbNm", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to DB Pass.
        '''</summary>
        Friend ReadOnly Property DbPass() As String
            Get
                Return ResourceManager.GetString("DbPass", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Debit.
        '''</summary>
        Friend ReadOnly Property Debit() As String
            Get
                Return ResourceManager.GetString("Debit", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Debit Count.
        '''</summary>
        Friend ReadOnly Property DebtCount() As String
            Get
                Return ResourceManager.GetString("DebtCount", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Debt Roof.
        '''</summary>
        Friend ReadOnly Property DebtRoof() As String
            Get
                Return ResourceManager.GetString("DebtRoof", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Deceimal Places.
        '''</summary>
        Friend ReadOnly Property DeceimalPlaces() As String
            Get
                Return ResourceManager.GetString("DeceimalPlaces", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Ded of Exp.
        '''</summary>
        Friend ReadOnly Property DedOfExp() As String
            Get
                Return ResourceManager.GetString("DedOfExp", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Defaulte.
        '''</summary>
        Friend ReadOnly Property Default1() As String
            Get
                Return ResourceManager.GetString("Default1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Defaultinvoi/*.
        '''</summary>
        Friend ReadOnly Property Defaultinvoice() As String
            Get
                Return ResourceManager.GetString("Defaultinvoice", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to DelAouto.
        '''</summary>
        Friend ReadOnly Property DelAouto() As String
            Get
                Return ResourceManager.GetString("DelAouto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Delay Splash.
        '''</summary>
        Friend ReadOnly Property DelaySplash() As String
            Get
                Return ResourceManager.GetString("DelaySplash", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to DelBlack.
        '''</summary>
        Friend ReadOnly Property DelBlack() As String
            Get
                Return ResourceManager.GetString("DelBlack", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Del Casher.
        '''</summary>
        Friend ReadOnly Property DelCasher() As String
            Get
                Return ResourceManager.GetString("DelCasher", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Delegate Name.
        '''</summary>
        Friend ReadOnly Property DelegateName() As String
            Get
                Return ResourceManager.GetString("DelegateName", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Delete.
        '''</summary>
        Friend ReadOnly Property Delete() As String
            Get
                Return ResourceManager.GetString("Delete", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Delete Barcode.
        '''</summary>
        Friend ReadOnly Property DeleteBarcode() As String
            Get
                Return ResourceManager.GetString("DeleteBarcode", resourceCulture)
            End Get
        End Property


        '''<summary>
        '''  Looks up a localized string similar to Delete Display Screen Image.
        '''</summary>
        Friend ReadOnly Property DeleteDisplayScreenImage() As String
            Get
                Return ResourceManager.GetString("DeleteDisplayScreenImage", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Delete Image.
        '''</summary>
        Friend ReadOnly Property DeleteImage() As String
            Get
                Return ResourceManager.GetString("DeleteImage", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to DeleteItemOfGrid.
        '''</summary>
        Friend ReadOnly Property DeleteItemOfGrid() As String
            Get
                Return ResourceManager.GetString("DeleteItemOfGrid", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Delete Items .
        '''</summary>
        Friend ReadOnly Property DeleteItems() As String
            Get
                Return ResourceManager.GetString("DeleteItems", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Delete Logo.
        '''</summary>
        Friend ReadOnly Property DeleteLogo() As String
            Get
                Return ResourceManager.GetString("DeleteLogo", resourceCulture)
            End Get
        End Property


    End Module
End Namespace
