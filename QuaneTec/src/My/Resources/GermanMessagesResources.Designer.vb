Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module GermanMessagesResources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("QuaneTec.GermanMessagesResources", GetType(GermanMessagesResources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property ActivateCodeIsNotTrue() As String
            Get
                Return ResourceManager.GetString("ActivateCodeIsNotTrue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ActivateSystemIsSuccesfully() As String
            Get
                Return ResourceManager.GetString("ActivateSystemIsSuccesfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ActivationCodeIncorrect() As String
            Get
                Return ResourceManager.GetString("ActivationCodeIncorrect", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ActivationNoUsedBefore() As String
            Get
                Return ResourceManager.GetString("ActivationNoUsedBefore", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ActvationMessage() As String
            Get
                Return ResourceManager.GetString("ActvationMessage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddAssample() As String
            Get
                Return ResourceManager.GetString("AddAssample", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddAsStaffExpenses() As String
            Get
                Return ResourceManager.GetString("AddAsStaffExpenses", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddAsWasted() As String
            Get
                Return ResourceManager.GetString("AddAsWasted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddBilliardsTables() As String
            Get
                Return ResourceManager.GetString("AddBilliardsTables", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddCustomerLinkedNotComplete() As String
            Get
                Return ResourceManager.GetString("AddCustomerLinkedNotComplete", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddOrderComleteSuccessfully() As String
            Get
                Return ResourceManager.GetString("AddOrderComleteSuccessfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddPurDone() As String
            Get
                Return ResourceManager.GetString("AddPurDone", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddTableInformation() As String
            Get
                Return ResourceManager.GetString("AddTableInformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property All() As String
            Get
                Return ResourceManager.GetString("All", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllCategory() As String
            Get
                Return ResourceManager.GetString("AllCategory", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllCustomers() As String
            Get
                Return ResourceManager.GetString("AllCustomers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllDrivers() As String
            Get
                Return ResourceManager.GetString("AllDrivers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Allerts() As String
            Get
                Return ResourceManager.GetString("Allerts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllGroups() As String
            Get
                Return ResourceManager.GetString("AllGroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllItems() As String
            Get
                Return ResourceManager.GetString("AllItems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllOrderTypes() As String
            Get
                Return ResourceManager.GetString("AllOrderTypes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllPaymentTypes() As String
            Get
                Return ResourceManager.GetString("AllPaymentTypes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllPoints() As String
            Get
                Return ResourceManager.GetString("AllPoints", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllSalesMan() As String
            Get
                Return ResourceManager.GetString("AllSalesMan", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllStores() As String
            Get
                Return ResourceManager.GetString("AllStores", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllSupplier() As String
            Get
                Return ResourceManager.GetString("AllSupplier", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllSuppliers() As String
            Get
                Return ResourceManager.GetString("AllSuppliers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllTaxPer() As String
            Get
                Return ResourceManager.GetString("AllTaxPer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AllUsers() As String
            Get
                Return ResourceManager.GetString("AllUsers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AlternativeItems() As String
            Get
                Return ResourceManager.GetString("AlternativeItems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Amistakeoccurredwhileperformingthelastcriticalreviewsystemadministrator() As String
            Get
                Return ResourceManager.GetString("Amistakeoccurredwhileperformingthelastcriticalreviewsystemadministrator", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Analternativesubstanceshouldbeintroduced() As String
            Get
                Return ResourceManager.GetString("Analternativesubstanceshouldbeintroduced", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Approved() As String
            Get
                Return ResourceManager.GetString("Approved", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AreYouSureDeleteGroupShortCut() As String
            Get
                Return ResourceManager.GetString("AreYouSureDeleteGroupShortCut", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AreYouSureDeleteItemsOfGroup() As String
            Get
                Return ResourceManager.GetString("AreYouSureDeleteItemsOfGroup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AreYouSureToDeleteThisTable() As String
            Get
                Return ResourceManager.GetString("AreYouSureToDeleteThisTable", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Areyousuretowenttodeletethe() As String
            Get
                Return ResourceManager.GetString("Areyousuretowenttodeletethe", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AreyousureyouwanttoDelete() As String
            Get
                Return ResourceManager.GetString("AreyousureyouwanttoDelete", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Areyousureyouwanttodeleteallitems() As String
            Get
                Return ResourceManager.GetString("Areyousureyouwanttodeleteallitems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Areyousureyouwanttodeletelogoofloginpage() As String
            Get
                Return ResourceManager.GetString("Areyousureyouwanttodeletelogoofloginpage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Areyousureyouwanttodeletelogoofproductpanel() As String
            Get
                Return ResourceManager.GetString("Areyousureyouwanttodeletelogoofproductpanel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Areyousureyouwanttodeletetheimage() As String
            Get
                Return ResourceManager.GetString("Areyousureyouwanttodeletetheimage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AreYouSureYouWantToExitSetUp() As String
            Get
                Return ResourceManager.GetString("AreYouSureYouWantToExitSetUp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Areyousureyouwanttosavethenewsettings() As String
            Get
                Return ResourceManager.GetString("Areyousureyouwanttosavethenewsettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AreYouSureYouWantToUpdateInformation() As String
            Get
                Return ResourceManager.GetString("AreYouSureYouWantToUpdateInformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AreYouWantAddZip() As String
            Get
                Return ResourceManager.GetString("AreYouWantAddZip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property available() As String
            Get
                Return ResourceManager.GetString("available", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property backuploading() As String
            Get
                Return ResourceManager.GetString("backuploading", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BackupMsg() As String
            Get
                Return ResourceManager.GetString("BackupMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BankBranches() As String
            Get
                Return ResourceManager.GetString("BankBranches", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Banks() As String
            Get
                Return ResourceManager.GetString("Banks", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BarcodeIncorrectPleaseTryAgain() As String
            Get
                Return ResourceManager.GetString("BarcodeIncorrectPleaseTryAgain", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcodematerialenteredwithinthequantityisincorrect() As String
            Get
                Return ResourceManager.GetString("Barcodematerialenteredwithinthequantityisincorrect", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BranchNotDefined() As String
            Get
                Return ResourceManager.GetString("BranchNotDefined", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Branchwasnottransferred() As String
            Get
                Return ResourceManager.GetString("Branchwasnottransferred", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Branchwastransferredsuccessfully() As String
            Get
                Return ResourceManager.GetString("Branchwastransferredsuccessfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Btn_LogoAnim() As String
            Get
                Return ResourceManager.GetString("Btn_LogoAnim", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cannotconnecttotheboard() As String
            Get
                Return ResourceManager.GetString("Cannotconnecttotheboard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CannotdeleteBecausethereischildofthisparant() As String
            Get
                Return ResourceManager.GetString("CannotdeleteBecausethereischildofthisparant", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CannotdeleteBecausethisuserhasregisteredoperationsonhisaccount() As String
            Get
                Return ResourceManager.GetString("CannotdeleteBecausethisuserhasregisteredoperationsonhisaccount", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CanNotDeleteThisTableBecauseBusy() As String
            Get
                Return ResourceManager.GetString("CanNotDeleteThisTableBecauseBusy", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CantAddThisItem() As String
            Get
                Return ResourceManager.GetString("CantAddThisItem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CantCancelThisGroupBecauseTheyContainCustomer() As String
            Get
                Return ResourceManager.GetString("CantCancelThisGroupBecauseTheyContainCustomer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CantCancleThisGroupBecauseTheyContainCustomer() As String
            Get
                Return ResourceManager.GetString("CantCancleThisGroupBecauseTheyContainCustomer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CantCancleThisWhereHouseItsHaveMainGroups() As String
            Get
                Return ResourceManager.GetString("CantCancleThisWhereHouseItsHaveMainGroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardNomoredigit() As String
            Get
                Return ResourceManager.GetString("CardNomoredigit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardnumberusedbyPleaseenteranothernumber() As String
            Get
                Return ResourceManager.GetString("CardnumberusedbyPleaseenteranothernumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CarNoIsNotDefinedDoYouWannaAdd() As String
            Get
                Return ResourceManager.GetString("CarNoIsNotDefinedDoYouWannaAdd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cash() As String
            Get
                Return ResourceManager.GetString("Cash", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CashAboutInvoiceNo() As String
            Get
                Return ResourceManager.GetString("CashAboutInvoiceNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cent() As String
            Get
                Return ResourceManager.GetString("Cent", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Change() As String
            Get
                Return ResourceManager.GetString("Change", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChangeCallToCenter() As String
            Get
                Return ResourceManager.GetString("ChangeCallToCenter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckNetCo() As String
            Get
                Return ResourceManager.GetString("CheckNetCo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChooseAnothenBr() As String
            Get
                Return ResourceManager.GetString("ChooseAnothenBr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChooseBackup() As String
            Get
                Return ResourceManager.GetString("ChooseBackup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cities() As String
            Get
                Return ResourceManager.GetString("Cities", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ClosePoint() As String
            Get
                Return ResourceManager.GetString("ClosePoint", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ClosePointNotSucceed() As String
            Get
                Return ResourceManager.GetString("ClosePointNotSucceed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ClosePointSucceed() As String
            Get
                Return ResourceManager.GetString("ClosePointSucceed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CodeUsed() As String
            Get
                Return ResourceManager.GetString("CodeUsed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CompanyInformation() As String
            Get
                Return ResourceManager.GetString("CompanyInformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property connectionerrorpleasereruntheprogram() As String
            Get
                Return ResourceManager.GetString("connectionerrorpleasereruntheprogram", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CONNECTNETANDPRESS() As String
            Get
                Return ResourceManager.GetString("CONNECTNETANDPRESS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Contbedeletedmaincategory() As String
            Get
                Return ResourceManager.GetString("Contbedeletedmaincategory", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ContBeDeletedMainCompany() As String
            Get
                Return ResourceManager.GetString("ContBeDeletedMainCompany", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Contbedeletedsubcategory() As String
            Get
                Return ResourceManager.GetString("Contbedeletedsubcategory", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ContbedeletedsubcategoryThissubgroupcontainsmaterials() As String
            Get
                Return ResourceManager.GetString("ContbedeletedsubcategoryThissubgroupcontainsmaterials", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConvertionFactorProducts() As String
            Get
                Return ResourceManager.GetString("ConvertionFactorProducts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cost() As String
            Get
                Return ResourceManager.GetString("Cost", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Costgratherthansaleprice() As String
            Get
                Return ResourceManager.GetString("Costgratherthansaleprice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CountOfAddTable() As String
            Get
                Return ResourceManager.GetString("CountOfAddTable", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CreatePointsCard() As String
            Get
                Return ResourceManager.GetString("CreatePointsCard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Credit() As String
            Get
                Return ResourceManager.GetString("Credit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CreditCards() As String
            Get
                Return ResourceManager.GetString("CreditCards", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CreditPay() As String
            Get
                Return ResourceManager.GetString("CreditPay", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Currencymustbeselectedfromthesettingsscreen() As String
            Get
                Return ResourceManager.GetString("Currencymustbeselectedfromthesettingsscreen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property customernumberisinvalid() As String
            Get
                Return ResourceManager.GetString("customernumberisinvalid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CustomersGroup() As String
            Get
                Return ResourceManager.GetString("CustomersGroup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CustomersInfo() As String
            Get
                Return ResourceManager.GetString("CustomersInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Customersnamedoesnotstorethedatabaseyouwanttoadd() As String
            Get
                Return ResourceManager.GetString("Customersnamedoesnotstorethedatabaseyouwanttoadd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DataBaseIsNOTavailablePleaseMakesuretheNetworkisconnected() As String
            Get
                Return ResourceManager.GetString("DataBaseIsNOTavailablePleaseMakesuretheNetworkisconnected", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DataBaseisNOTconnectedMakesureofNetwork() As String
            Get
                Return ResourceManager.GetString("DataBaseisNOTconnectedMakesureofNetwork", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DataUsed() As String
            Get
                Return ResourceManager.GetString("DataUsed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Date1() As String
            Get
                Return ResourceManager.GetString("Date1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DateModified() As String
            Get
                Return ResourceManager.GetString("DateModified", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DBNameNotDefined() As String
            Get
                Return ResourceManager.GetString("DBNameNotDefined", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DBNotCreatedSucsefully() As String
            Get
                Return ResourceManager.GetString("DBNotCreatedSucsefully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlActive() As String
            Get
                Return ResourceManager.GetString("ddlActive", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlByPrinter() As String
            Get
                Return ResourceManager.GetString("ddlByPrinter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlBySettings() As String
            Get
                Return ResourceManager.GetString("ddlBySettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlBySubCat() As String
            Get
                Return ResourceManager.GetString("ddlBySubCat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlByUSB() As String
            Get
                Return ResourceManager.GetString("ddlByUSB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlCrystalReport() As String
            Get
                Return ResourceManager.GetString("ddlCrystalReport", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlHide() As String
            Get
                Return ResourceManager.GetString("ddlHide", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlMessages() As String
            Get
                Return ResourceManager.GetString("ddlMessages", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlMessagesAndVoices() As String
            Get
                Return ResourceManager.GetString("ddlMessagesAndVoices", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlNonActive() As String
            Get
                Return ResourceManager.GetString("ddlNonActive", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlNormalCustomer() As String
            Get
                Return ResourceManager.GetString("ddlNormalCustomer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlOrderNo() As String
            Get
                Return ResourceManager.GetString("ddlOrderNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlPriceWithoutTax() As String
            Get
                Return ResourceManager.GetString("ddlPriceWithoutTax", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlPriceWithoutTaxInvoice() As String
            Get
                Return ResourceManager.GetString("ddlPriceWithoutTaxInvoice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlPriceWithTax() As String
            Get
                Return ResourceManager.GetString("ddlPriceWithTax", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlPriceWithTaxInvoice() As String
            Get
                Return ResourceManager.GetString("ddlPriceWithTaxInvoice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlRepairCarCustomer() As String
            Get
                Return ResourceManager.GetString("ddlRepairCarCustomer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlShow() As String
            Get
                Return ResourceManager.GetString("ddlShow", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlTabelNo() As String
            Get
                Return ResourceManager.GetString("ddlTabelNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlText() As String
            Get
                Return ResourceManager.GetString("ddlText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlVoices() As String
            Get
                Return ResourceManager.GetString("ddlVoices", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlWithHours() As String
            Get
                Return ResourceManager.GetString("ddlWithHours", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlWithoutHours() As String
            Get
                Return ResourceManager.GetString("ddlWithoutHours", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlWithoutTax() As String
            Get
                Return ResourceManager.GetString("ddlWithoutTax", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddlWithTax() As String
            Get
                Return ResourceManager.GetString("ddlWithTax", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Debit() As String
            Get
                Return ResourceManager.GetString("Debit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Declined() As String
            Get
                Return ResourceManager.GetString("Declined", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DelayOrder() As String
            Get
                Return ResourceManager.GetString("DelayOrder", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DelayOrder1() As String
            Get
                Return ResourceManager.GetString("DelayOrder1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Delete() As String
            Get
                Return ResourceManager.GetString("Delete", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DeleteNotCompletedSuccessfully() As String
            Get
                Return ResourceManager.GetString("DeleteNotCompletedSuccessfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DeleteSuccessfully() As String
            Get
                Return ResourceManager.GetString("DeleteSuccessfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DeletetRecord() As String
            Get
                Return ResourceManager.GetString("DeletetRecord", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DepositMust() As String
            Get
                Return ResourceManager.GetString("DepositMust", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Dinar() As String
            Get
                Return ResourceManager.GetString("Dinar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Dinars() As String
            Get
                Return ResourceManager.GetString("Dinars", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DisconnectDB() As String
            Get
                Return ResourceManager.GetString("DisconnectDB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Discountgreaterthan100() As String
            Get
                Return ResourceManager.GetString("Discountgreaterthan100", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DiscountGroup() As String
            Get
                Return ResourceManager.GetString("DiscountGroup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DiscountmayNOTbemorethan100() As String
            Get
                Return ResourceManager.GetString("DiscountmayNOTbemorethan100", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DiscountMostbeequalorlessthanUpperlimitDiscountJD() As String
            Get
                Return ResourceManager.GetString("DiscountMostbeequalorlessthanUpperlimitDiscountJD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DiscountNotCorrect() As String
            Get
                Return ResourceManager.GetString("DiscountNotCorrect", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DistancemustbegreaterthanorequaltoZeroEnterthecurrentdistance() As String
            Get
                Return ResourceManager.GetString("DistancemustbegreaterthanorequaltoZeroEnterthecurrentdistance", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Dolar() As String
            Get
                Return ResourceManager.GetString("Dolar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Dolars() As String
            Get
                Return ResourceManager.GetString("Dolars", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doneupdatedalternativeitems() As String
            Get
                Return ResourceManager.GetString("Doneupdatedalternativeitems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doneupdatedcreditcards() As String
            Get
                Return ResourceManager.GetString("Doneupdatedcreditcards", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doneupdatedcustomers() As String
            Get
                Return ResourceManager.GetString("Doneupdatedcustomers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doneupdatedcustomerspoints() As String
            Get
                Return ResourceManager.GetString("Doneupdatedcustomerspoints", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doneupdatedflavors() As String
            Get
                Return ResourceManager.GetString("Doneupdatedflavors", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doneupdatedgifts() As String
            Get
                Return ResourceManager.GetString("Doneupdatedgifts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DoneupdatedMultiStore() As String
            Get
                Return ResourceManager.GetString("DoneupdatedMultiStore", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DoneupdatedOffers() As String
            Get
                Return ResourceManager.GetString("DoneupdatedOffers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doneupdatedproducts() As String
            Get
                Return ResourceManager.GetString("Doneupdatedproducts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doneupdatedsubgroups() As String
            Get
                Return ResourceManager.GetString("Doneupdatedsubgroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doneupdatedusers() As String
            Get
                Return ResourceManager.GetString("Doneupdatedusers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Donotallowreturnofmorethanbecausethepointshavebeenreplaced() As String
            Get
                Return ResourceManager.GetString("Donotallowreturnofmorethanbecausethepointshavebeenreplaced", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DontAllowSaleItemForThisClient() As String
            Get
                Return ResourceManager.GetString("DontAllowSaleItemForThisClient", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Downloadingcompleted() As String
            Get
                Return ResourceManager.GetString("Downloadingcompleted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DownloadNotComp() As String
            Get
                Return ResourceManager.GetString("DownloadNotComp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DoyouSuretoEditProcess() As String
            Get
                Return ResourceManager.GetString("DoyouSuretoEditProcess", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DoYousureWantReplaysSelectedImage() As String
            Get
                Return ResourceManager.GetString("DoYousureWantReplaysSelectedImage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DoyouwantchangeToVisa() As String
            Get
                Return ResourceManager.GetString("DoyouwantchangeToVisa", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doyouwanttocontinuetheprocessofmodifytheshortcutgroup() As String
            Get
                Return ResourceManager.GetString("Doyouwanttocontinuetheprocessofmodifytheshortcutgroup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doyouwanttoreplacefile() As String
            Get
                Return ResourceManager.GetString("Doyouwanttoreplacefile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doyouwanttoreplacefromtheexistingfile() As String
            Get
                Return ResourceManager.GetString("Doyouwanttoreplacefromtheexistingfile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Doyouwanttoreplacetheoldimagewiththeselectedimage() As String
            Get
                Return ResourceManager.GetString("Doyouwanttoreplacetheoldimagewiththeselectedimage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DoyouwanttoreplacetheoldPicture() As String
            Get
                Return ResourceManager.GetString("DoyouwanttoreplacetheoldPicture", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DulicateDBName() As String
            Get
                Return ResourceManager.GetString("DulicateDBName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DuplicateZIP() As String
            Get
                Return ResourceManager.GetString("DuplicateZIP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Edit() As String
            Get
                Return ResourceManager.GetString("Edit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EditInformation() As String
            Get
                Return ResourceManager.GetString("EditInformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EditRecord() As String
            Get
                Return ResourceManager.GetString("EditRecord", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Editsettings() As String
            Get
                Return ResourceManager.GetString("Editsettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Eight() As String
            Get
                Return ResourceManager.GetString("Eight", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Eighty() As String
            Get
                Return ResourceManager.GetString("Eighty", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EmpNotAuthorized() As String
            Get
                Return ResourceManager.GetString("EmpNotAuthorized", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EnterenterPassword() As String
            Get
                Return ResourceManager.GetString("EnterenterPassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EnterlessQty() As String
            Get
                Return ResourceManager.GetString("EnterlessQty", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EnterRealNumber() As String
            Get
                Return ResourceManager.GetString("EnterRealNumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Enterthecurrentdistance() As String
            Get
                Return ResourceManager.GetString("Enterthecurrentdistance", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Entertherecipientcashvalue() As String
            Get
                Return ResourceManager.GetString("Entertherecipientcashvalue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EqualExp() As String
            Get
                Return ResourceManager.GetString("EqualExp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrorBarcode() As String
            Get
                Return ResourceManager.GetString("ErrorBarcode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrorDuringRegistor() As String
            Get
                Return ResourceManager.GetString("ErrorDuringRegistor", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrorOnBackup() As String
            Get
                Return ResourceManager.GetString("ErrorOnBackup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrorStill() As String
            Get
                Return ResourceManager.GetString("ErrorStill", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrorWhileLoginout() As String
            Get
                Return ResourceManager.GetString("ErrorWhileLoginout", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Expense() As String
            Get
                Return ResourceManager.GetString("Expense", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Expenses() As String
            Get
                Return ResourceManager.GetString("Expenses", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ExpensesType() As String
            Get
                Return ResourceManager.GetString("ExpensesType", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ExpiredgiftFinished() As String
            Get
                Return ResourceManager.GetString("ExpiredgiftFinished", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ExporttoExcel() As String
            Get
                Return ResourceManager.GetString("ExporttoExcel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Faildupdatedalternativeitems() As String
            Get
                Return ResourceManager.GetString("Faildupdatedalternativeitems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Faildupdatedcreditcards() As String
            Get
                Return ResourceManager.GetString("Faildupdatedcreditcards", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Faildupdatedcustomers() As String
            Get
                Return ResourceManager.GetString("Faildupdatedcustomers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Faildupdatedcustomerspoints() As String
            Get
                Return ResourceManager.GetString("Faildupdatedcustomerspoints", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Faildupdatedflavors() As String
            Get
                Return ResourceManager.GetString("Faildupdatedflavors", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Faildupdatedgifts() As String
            Get
                Return ResourceManager.GetString("Faildupdatedgifts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FaildupdatedMaingroups() As String
            Get
                Return ResourceManager.GetString("FaildupdatedMaingroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FaildupdatedMultiStore() As String
            Get
                Return ResourceManager.GetString("FaildupdatedMultiStore", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FaildupdatedOffers() As String
            Get
                Return ResourceManager.GetString("FaildupdatedOffers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Faildupdatedproducts() As String
            Get
                Return ResourceManager.GetString("Faildupdatedproducts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Faildupdatedsubgroups() As String
            Get
                Return ResourceManager.GetString("Faildupdatedsubgroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Faildupdatedusers() As String
            Get
                Return ResourceManager.GetString("Faildupdatedusers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Failedtoaddnumbercardpoints() As String
            Get
                Return ResourceManager.GetString("Failedtoaddnumbercardpoints", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FailedtoupdateuserdataPleasereviewyoursystemadministrator() As String
            Get
                Return ResourceManager.GetString("FailedtoupdateuserdataPleasereviewyoursystemadministrator", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Failprocessofclosingpoint() As String
            Get
                Return ResourceManager.GetString("Failprocessofclosingpoint", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FailSys() As String
            Get
                Return ResourceManager.GetString("FailSys", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Failure() As String
            Get
                Return ResourceManager.GetString("Failure", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fifty() As String
            Get
                Return ResourceManager.GetString("Fifty", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FillCompBranchInfo() As String
            Get
                Return ResourceManager.GetString("FillCompBranchInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fils() As String
            Get
                Return ResourceManager.GetString("Fils", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Five() As String
            Get
                Return ResourceManager.GetString("Five", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FixErrorDone() As String
            Get
                Return ResourceManager.GetString("FixErrorDone", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Four() As String
            Get
                Return ResourceManager.GetString("Four", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fourty() As String
            Get
                Return ResourceManager.GetString("Fourty", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FromDate() As String
            Get
                Return ResourceManager.GetString("FromDate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property fromthehold() As String
            Get
                Return ResourceManager.GetString("fromthehold", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FullNameCard() As String
            Get
                Return ResourceManager.GetString("FullNameCard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Gifts() As String
            Get
                Return ResourceManager.GetString("Gifts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property HastheprocessofclosingpointandresetCache() As String
            Get
                Return ResourceManager.GetString("HastheprocessofclosingpointandresetCache", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Historyexpiredentrance() As String
            Get
                Return ResourceManager.GetString("Historyexpiredentrance", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Hundred() As String
            Get
                Return ResourceManager.GetString("Hundred", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property hundred2() As String
            Get
                Return ResourceManager.GetString("hundred2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property hundred2and() As String
            Get
                Return ResourceManager.GetString("hundred2and", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property hundred3() As String
            Get
                Return ResourceManager.GetString("hundred3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property hundred4() As String
            Get
                Return ResourceManager.GetString("hundred4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property hundred5() As String
            Get
                Return ResourceManager.GetString("hundred5", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property hundred6() As String
            Get
                Return ResourceManager.GetString("hundred6", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property hundred7() As String
            Get
                Return ResourceManager.GetString("hundred7", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property hundred8() As String
            Get
                Return ResourceManager.GetString("hundred8", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property hundred9() As String
            Get
                Return ResourceManager.GetString("hundred9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Hundredand() As String
            Get
                Return ResourceManager.GetString("Hundredand", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ImportantMsg() As String
            Get
                Return ResourceManager.GetString("ImportantMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ImportProductsCompleted() As String
            Get
                Return ResourceManager.GetString("ImportProductsCompleted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Inaccessibletotheprogramhewasnotauthorizedtoenterbythisdevicetothedatabase() As String
            Get
                Return ResourceManager.GetString("Inaccessibletotheprogramhewasnotauthorizedtoenterbythisdevicetothedatabase", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property InavlidUserLogingname() As String
            Get
                Return ResourceManager.GetString("InavlidUserLogingname", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IncorrectInformationininvoiveNo() As String
            Get
                Return ResourceManager.GetString("IncorrectInformationininvoiveNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IncorrectPassword() As String
            Get
                Return ResourceManager.GetString("IncorrectPassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Incorrectpasswordpleasetryagain() As String
            Get
                Return ResourceManager.GetString("Incorrectpasswordpleasetryagain", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property InCorrectPoint() As String
            Get
                Return ResourceManager.GetString("InCorrectPoint", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IncorrectTime() As String
            Get
                Return ResourceManager.GetString("IncorrectTime", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property InformationTaxFree() As String
            Get
                Return ResourceManager.GetString("InformationTaxFree", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property InNextDay() As String
            Get
                Return ResourceManager.GetString("InNextDay", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property InSameDay() As String
            Get
                Return ResourceManager.GetString("InSameDay", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property InsertHowManyTableWantAdd() As String
            Get
                Return ResourceManager.GetString("InsertHowManyTableWantAdd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property installMicrosoftOffice() As String
            Get
                Return ResourceManager.GetString("installMicrosoftOffice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property insurancecompanies() As String
            Get
                Return ResourceManager.GetString("insurancecompanies", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Invalidemailaddress() As String
            Get
                Return ResourceManager.GetString("Invalidemailaddress", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property InvoiceNoSaved() As String
            Get
                Return ResourceManager.GetString("InvoiceNoSaved", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property InvoiceValue() As String
            Get
                Return ResourceManager.GetString("InvoiceValue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Invoicevalueisgreaterthanthevalueofclientfacilities() As String
            Get
                Return ResourceManager.GetString("Invoicevalueisgreaterthanthevalueofclientfacilities", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property InvValueGreaterThanCustBalance() As String
            Get
                Return ResourceManager.GetString("InvValueGreaterThanCustBalance", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Isnotdefinedmaterialsattachedtoanyofthearticlessold() As String
            Get
                Return ResourceManager.GetString("Isnotdefinedmaterialsattachedtoanyofthearticlessold", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Isnowupdatedalternativeitems() As String
            Get
                Return ResourceManager.GetString("Isnowupdatedalternativeitems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Isnowupdatedcreditcards() As String
            Get
                Return ResourceManager.GetString("Isnowupdatedcreditcards", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Isnowupdatedcustomers() As String
            Get
                Return ResourceManager.GetString("Isnowupdatedcustomers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Isnowupdatedcustomerspoints() As String
            Get
                Return ResourceManager.GetString("Isnowupdatedcustomerspoints", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Isnowupdatedflavors() As String
            Get
                Return ResourceManager.GetString("Isnowupdatedflavors", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Isnowupdatedgifts() As String
            Get
                Return ResourceManager.GetString("Isnowupdatedgifts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IsnowupdatedMaingroups() As String
            Get
                Return ResourceManager.GetString("IsnowupdatedMaingroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IsnowupdatedMultiStore() As String
            Get
                Return ResourceManager.GetString("IsnowupdatedMultiStore", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IsnowupdatedOffers() As String
            Get
                Return ResourceManager.GetString("IsnowupdatedOffers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Isnowupdatedproducts() As String
            Get
                Return ResourceManager.GetString("Isnowupdatedproducts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Isnowupdatedsubgroups() As String
            Get
                Return ResourceManager.GetString("Isnowupdatedsubgroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Isnowupdatedusers() As String
            Get
                Return ResourceManager.GetString("Isnowupdatedusers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ItemDescription() As String
            Get
                Return ResourceManager.GetString("ItemDescription", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ItemNotFound() As String
            Get
                Return ResourceManager.GetString("ItemNotFound", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ItemNumber() As String
            Get
                Return ResourceManager.GetString("ItemNumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lbl_AboutComp() As String
            Get
                Return ResourceManager.GetString("lbl_AboutComp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property lbl_AboutComp1() As String
            Get
                Return ResourceManager.GetString("lbl_AboutComp1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LogingOut() As String
            Get
                Return ResourceManager.GetString("LogingOut", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MAccounting() As String
            Get
                Return ResourceManager.GetString("MAccounting", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MainGroups() As String
            Get
                Return ResourceManager.GetString("MainGroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ManufacturingProduct() As String
            Get
                Return ResourceManager.GetString("ManufacturingProduct", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MassPosSetup() As String
            Get
                Return ResourceManager.GetString("MassPosSetup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property masswillclose() As String
            Get
                Return ResourceManager.GetString("masswillclose", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MaxDiscountis100() As String
            Get
                Return ResourceManager.GetString("MaxDiscountis100", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Maynotdeletetheclientcach() As String
            Get
                Return ResourceManager.GetString("Maynotdeletetheclientcach", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Maynotdeletetheclientcache() As String
            Get
                Return ResourceManager.GetString("Maynotdeletetheclientcache", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MBranches() As String
            Get
                Return ResourceManager.GetString("MBranches", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MCheques() As String
            Get
                Return ResourceManager.GetString("MCheques", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MDepit() As String
            Get
                Return ResourceManager.GetString("MDepit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Message() As String
            Get
                Return ResourceManager.GetString("Message", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Messagesystem() As String
            Get
                Return ResourceManager.GetString("Messagesystem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MGenDefen() As String
            Get
                Return ResourceManager.GetString("MGenDefen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MGroupsDefen() As String
            Get
                Return ResourceManager.GetString("MGroupsDefen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Million() As String
            Get
                Return ResourceManager.GetString("Million", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Million2() As String
            Get
                Return ResourceManager.GetString("Million2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Millions() As String
            Get
                Return ResourceManager.GetString("Millions", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MItems() As String
            Get
                Return ResourceManager.GetString("MItems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MOffres() As String
            Get
                Return ResourceManager.GetString("MOffres", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mounth() As String
            Get
                Return ResourceManager.GetString("Mounth", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MPayments() As String
            Get
                Return ResourceManager.GetString("MPayments", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MPurchase() As String
            Get
                Return ResourceManager.GetString("MPurchase", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MReports() As String
            Get
                Return ResourceManager.GetString("MReports", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSales() As String
            Get
                Return ResourceManager.GetString("MSales", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSetting() As String
            Get
                Return ResourceManager.GetString("MSetting", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSetUpScreen() As String
            Get
                Return ResourceManager.GetString("MSetUpScreen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MSetUpScreen1() As String
            Get
                Return ResourceManager.GetString("MSetUpScreen1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MUsersDefen() As String
            Get
                Return ResourceManager.GetString("MUsersDefen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MustBeEnteredOppositionItemIntoThisItem() As String
            Get
                Return ResourceManager.GetString("MustBeEnteredOppositionItemIntoThisItem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mustselectbranch() As String
            Get
                Return ResourceManager.GetString("Mustselectbranch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MustSelectBranchType() As String
            Get
                Return ResourceManager.GetString("MustSelectBranchType", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MustSelectPurchasesStore() As String
            Get
                Return ResourceManager.GetString("MustSelectPurchasesStore", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MustSelectSalesStore() As String
            Get
                Return ResourceManager.GetString("MustSelectSalesStore", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MustselectSQLname() As String
            Get
                Return ResourceManager.GetString("MustselectSQLname", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NameOfImageIsAllreadyExist() As String
            Get
                Return ResourceManager.GetString("NameOfImageIsAllreadyExist", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NetworkSettingNotCorrect() As String
            Get
                Return ResourceManager.GetString("NetworkSettingNotCorrect", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Nine() As String
            Get
                Return ResourceManager.GetString("Nine", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ninty() As String
            Get
                Return ResourceManager.GetString("Ninty", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoAddIntegrationNotcompleted() As String
            Get
                Return ResourceManager.GetString("NoAddIntegrationNotcompleted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoAddPurDone() As String
            Get
                Return ResourceManager.GetString("NoAddPurDone", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoAddReturnIntegration() As String
            Get
                Return ResourceManager.GetString("NoAddReturnIntegration", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Nocontactwiththebranch() As String
            Get
                Return ResourceManager.GetString("Nocontactwiththebranch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoDataForView() As String
            Get
                Return ResourceManager.GetString("NoDataForView", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoDBNameServer() As String
            Get
                Return ResourceManager.GetString("NoDBNameServer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoFilePath() As String
            Get
                Return ResourceManager.GetString("NoFilePath", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NOFoodStampSales() As String
            Get
                Return ResourceManager.GetString("NOFoodStampSales", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoInternetNoBackup() As String
            Get
                Return ResourceManager.GetString("NoInternetNoBackup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoItemForThisNumber() As String
            Get
                Return ResourceManager.GetString("NoItemForThisNumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoLocalBranch() As String
            Get
                Return ResourceManager.GetString("NoLocalBranch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NonePayBack() As String
            Get
                Return ResourceManager.GetString("NonePayBack", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoPermissionToUsed() As String
            Get
                Return ResourceManager.GetString("NoPermissionToUsed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Nopermissiontousedthissoftware() As String
            Get
                Return ResourceManager.GetString("Nopermissiontousedthissoftware", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoprocessofclosingpointandresetCache() As String
            Get
                Return ResourceManager.GetString("NoprocessofclosingpointandresetCache", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NOSalesRecordforthisitem() As String
            Get
                Return ResourceManager.GetString("NOSalesRecordforthisitem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoSerialForThisItem() As String
            Get
                Return ResourceManager.GetString("NoSerialForThisItem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Nosupportforgiftsthisclient() As String
            Get
                Return ResourceManager.GetString("Nosupportforgiftsthisclient", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Notavailable() As String
            Get
                Return ResourceManager.GetString("Notavailable", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NotAvaliable() As String
            Get
                Return ResourceManager.GetString("NotAvaliable", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NotCompleted() As String
            Get
                Return ResourceManager.GetString("NotCompleted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NotFoundTransations() As String
            Get
                Return ResourceManager.GetString("NotFoundTransations", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Notransferofalldata() As String
            Get
                Return ResourceManager.GetString("Notransferofalldata", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NotSuccessfullySaveSomeProducttheactualamountisnotentered() As String
            Get
                Return ResourceManager.GetString("NotSuccessfullySaveSomeProducttheactualamountisnotentered", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NotTaxableInvoice() As String
            Get
                Return ResourceManager.GetString("NotTaxableInvoice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Numberofphonenumbersmustbelargerthan6digits() As String
            Get
                Return ResourceManager.GetString("Numberofphonenumbersmustbelargerthan6digits", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NumberOfTabelNotCorrect() As String
            Get
                Return ResourceManager.GetString("NumberOfTabelNotCorrect", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OfferPrice() As String
            Get
                Return ResourceManager.GetString("OfferPrice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OfferPriceChecker() As String
            Get
                Return ResourceManager.GetString("OfferPriceChecker", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Offers() As String
            Get
                Return ResourceManager.GetString("Offers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property okUpdate() As String
            Get
                Return ResourceManager.GetString("okUpdate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OncloseTtableerrorconnicttocom1() As String
            Get
                Return ResourceManager.GetString("OncloseTtableerrorconnicttocom1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property One() As String
            Get
                Return ResourceManager.GetString("One", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OneDinar() As String
            Get
                Return ResourceManager.GetString("OneDinar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OneDolar() As String
            Get
                Return ResourceManager.GetString("OneDolar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Only() As String
            Get
                Return ResourceManager.GetString("Only", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OpenPoint() As String
            Get
                Return ResourceManager.GetString("OpenPoint", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OpenPointNotSucceed() As String
            Get
                Return ResourceManager.GetString("OpenPointNotSucceed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OpenPointSucceed() As String
            Get
                Return ResourceManager.GetString("OpenPointSucceed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Operationhassuccessfully() As String
            Get
                Return ResourceManager.GetString("Operationhassuccessfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OrSureRouterWork() As String
            Get
                Return ResourceManager.GetString("OrSureRouterWork", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OurConditions() As String
            Get
                Return ResourceManager.GetString("OurConditions", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Passwordandpasswordconfirmationarenotmatched() As String
            Get
                Return ResourceManager.GetString("Passwordandpasswordconfirmationarenotmatched", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PayBack() As String
            Get
                Return ResourceManager.GetString("PayBack", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PayBackPremuim() As String
            Get
                Return ResourceManager.GetString("PayBackPremuim", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PaymentNotComplete() As String
            Get
                Return ResourceManager.GetString("PaymentNotComplete", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Payoffanaccount() As String
            Get
                Return ResourceManager.GetString("Payoffanaccount", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PeiceOffer() As String
            Get
                Return ResourceManager.GetString("PeiceOffer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pictureisexisted() As String
            Get
                Return ResourceManager.GetString("Pictureisexisted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Picturereplacedhasbeensuccessful() As String
            Get
                Return ResourceManager.GetString("Picturereplacedhasbeensuccessful", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property placefillrequierd() As String
            Get
                Return ResourceManager.GetString("placefillrequierd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseAddAddiBarcode() As String
            Get
                Return ResourceManager.GetString("PleaseAddAddiBarcode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseaddquantitytothisitem() As String
            Get
                Return ResourceManager.GetString("Pleaseaddquantitytothisitem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleasebesuretoenterDefanumberofthegroupbeforeyoudeletetheshortcut() As String
            Get
                Return ResourceManager.GetString("PleasebesuretoenterDefanumberofthegroupbeforeyoudeletetheshortcut", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleasecallyouradministratortoMakeSurethatOriginalPriceisfilled() As String
            Get
                Return ResourceManager.GetString("PleasecallyouradministratortoMakeSurethatOriginalPriceisfilled", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasecheckwithyoursystemadministratortoactivatethecustomerpointssystem() As String
            Get
                Return ResourceManager.GetString("Pleasecheckwithyoursystemadministratortoactivatethecustomerpointssystem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseChooseBackupPath() As String
            Get
                Return ResourceManager.GetString("PleaseChooseBackupPath", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property pleaseChooseCreditorDebit() As String
            Get
                Return ResourceManager.GetString("pleaseChooseCreditorDebit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseChooseCustomer() As String
            Get
                Return ResourceManager.GetString("PleaseChooseCustomer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseChooseCustomerStatus() As String
            Get
                Return ResourceManager.GetString("PleaseChooseCustomerStatus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseChoosemainCategory() As String
            Get
                Return ResourceManager.GetString("PleaseChoosemainCategory", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseChooseNumbersOnly() As String
            Get
                Return ResourceManager.GetString("PleaseChooseNumbersOnly", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasechooseoffername() As String
            Get
                Return ResourceManager.GetString("Pleasechooseoffername", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseChoosePaymentType() As String
            Get
                Return ResourceManager.GetString("PleaseChoosePaymentType", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasechoosesmallproductname() As String
            Get
                Return ResourceManager.GetString("Pleasechoosesmallproductname", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseChoosesubCategory() As String
            Get
                Return ResourceManager.GetString("PleaseChoosesubCategory", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasechoosesubproduct() As String
            Get
                Return ResourceManager.GetString("Pleasechoosesubproduct", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasechoosethegroup() As String
            Get
                Return ResourceManager.GetString("Pleasechoosethegroup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasechoosethepointnumber() As String
            Get
                Return ResourceManager.GetString("Pleasechoosethepointnumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasechoosethereceiptfromthelist() As String
            Get
                Return ResourceManager.GetString("Pleasechoosethereceiptfromthelist", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseChooseUnit() As String
            Get
                Return ResourceManager.GetString("PleaseChooseUnit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasechooseuserlanguage() As String
            Get
                Return ResourceManager.GetString("Pleasechooseuserlanguage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasechooseuserpermissions() As String
            Get
                Return ResourceManager.GetString("Pleasechooseuserpermissions", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasechooseyourexchangetype() As String
            Get
                Return ResourceManager.GetString("Pleasechooseyourexchangetype", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasechooseyourpayment() As String
            Get
                Return ResourceManager.GetString("Pleasechooseyourpayment", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseClickSaveAndNext() As String
            Get
                Return ResourceManager.GetString("PleaseClickSaveAndNext", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseClickSaveAndNext1() As String
            Get
                Return ResourceManager.GetString("PleaseClickSaveAndNext1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseConnectWithAdministrator() As String
            Get
                Return ResourceManager.GetString("PleaseConnectWithAdministrator", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseConnectWithAdministratorFull() As String
            Get
                Return ResourceManager.GetString("PleaseConnectWithAdministratorFull", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseCopyfile() As String
            Get
                Return ResourceManager.GetString("PleaseCopyfile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasedonotleaveemptycells() As String
            Get
                Return ResourceManager.GetString("Pleasedonotleaveemptycells", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property pleaseenterachequenumber() As String
            Get
                Return ResourceManager.GetString("pleaseenterachequenumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterActualQuantity() As String
            Get
                Return ResourceManager.GetString("PleaseEnterActualQuantity", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenteracustomercardnumber() As String
            Get
                Return ResourceManager.GetString("Pleaseenteracustomercardnumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterapricefortheitem() As String
            Get
                Return ResourceManager.GetString("Pleaseenterapricefortheitem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenteratleastonenumber() As String
            Get
                Return ResourceManager.GetString("Pleaseenteratleastonenumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenteravaliddate() As String
            Get
                Return ResourceManager.GetString("Pleaseenteravaliddate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenteravalidnumberanddonotrepeatthedecimal() As String
            Get
                Return ResourceManager.GetString("Pleaseenteravalidnumberanddonotrepeatthedecimal", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterbankname() As String
            Get
                Return ResourceManager.GetString("Pleaseenterbankname", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterbarcode() As String
            Get
                Return ResourceManager.GetString("Pleaseenterbarcode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterBillDate() As String
            Get
                Return ResourceManager.GetString("PleaseEnterBillDate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterBillPurchaseNumber() As String
            Get
                Return ResourceManager.GetString("PleaseEnterBillPurchaseNumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterchecknumber() As String
            Get
                Return ResourceManager.GetString("Pleaseenterchecknumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterchoosethecarnumberbeforeanynumberofmaintenance() As String
            Get
                Return ResourceManager.GetString("Pleaseenterchoosethecarnumberbeforeanynumberofmaintenance", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterCity() As String
            Get
                Return ResourceManager.GetString("PleaseEnterCity", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseenterCondition() As String
            Get
                Return ResourceManager.GetString("PleaseenterCondition", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseenterConvertionQuantity() As String
            Get
                Return ResourceManager.GetString("PleaseenterConvertionQuantity", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEntercorrectPaidValue() As String
            Get
                Return ResourceManager.GetString("PleaseEntercorrectPaidValue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseentercustomername() As String
            Get
                Return ResourceManager.GetString("Pleaseentercustomername", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseenterDeleteItemOFGrid() As String
            Get
                Return ResourceManager.GetString("PleaseenterDeleteItemOFGrid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterEntaryDate() As String
            Get
                Return ResourceManager.GetString("PleaseEnterEntaryDate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterexpensevalue() As String
            Get
                Return ResourceManager.GetString("Pleaseenterexpensevalue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterFirstNumber() As String
            Get
                Return ResourceManager.GetString("PleaseEnterFirstNumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterfullname() As String
            Get
                Return ResourceManager.GetString("Pleaseenterfullname", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterGroupShortcutNumber() As String
            Get
                Return ResourceManager.GetString("PleaseEnterGroupShortcutNumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterImageOfGroupShortCut() As String
            Get
                Return ResourceManager.GetString("PleaseEnterImageOfGroupShortCut", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterItemNo() As String
            Get
                Return ResourceManager.GetString("PleaseEnterItemNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterloginname() As String
            Get
                Return ResourceManager.GetString("Pleaseenterloginname", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseenterMaxDiscountPercentage() As String
            Get
                Return ResourceManager.GetString("PleaseenterMaxDiscountPercentage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenternamebigproduct() As String
            Get
                Return ResourceManager.GetString("Pleaseenternamebigproduct", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterNameOfShorcutGroupInarabic() As String
            Get
                Return ResourceManager.GetString("PleaseEnterNameOfShorcutGroupInarabic", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterNameOfShorcutGroupInEnglish() As String
            Get
                Return ResourceManager.GetString("PleaseEnterNameOfShorcutGroupInEnglish", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterNote() As String
            Get
                Return ResourceManager.GetString("PleaseEnterNote", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property pleaseEnterNumberBiggerThan0InQuantityFild() As String
            Get
                Return ResourceManager.GetString("pleaseEnterNumberBiggerThan0InQuantityFild", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterNumbersOnly() As String
            Get
                Return ResourceManager.GetString("PleaseEnterNumbersOnly", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterNumbersOnlyforBarcodeTable() As String
            Get
                Return ResourceManager.GetString("PleaseEnterNumbersOnlyforBarcodeTable", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterOneItemAtleast() As String
            Get
                Return ResourceManager.GetString("PleaseEnterOneItemAtleast", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterOnItemAtMinimum() As String
            Get
                Return ResourceManager.GetString("PleaseEnterOnItemAtMinimum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterOrderDate() As String
            Get
                Return ResourceManager.GetString("PleaseEnterOrderDate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterPointNumber() As String
            Get
                Return ResourceManager.GetString("PleaseEnterPointNumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterpointofnumber() As String
            Get
                Return ResourceManager.GetString("Pleaseenterpointofnumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterpriceoffer() As String
            Get
                Return ResourceManager.GetString("Pleaseenterpriceoffer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterProductBarcode() As String
            Get
                Return ResourceManager.GetString("PleaseEnterProductBarcode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterQtyGratherThanOne() As String
            Get
                Return ResourceManager.GetString("PleaseEnterQtyGratherThanOne", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterquantityoffer() As String
            Get
                Return ResourceManager.GetString("Pleaseenterquantityoffer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterquantitysmallproduct() As String
            Get
                Return ResourceManager.GetString("Pleaseenterquantitysmallproduct", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterquntityproduct() As String
            Get
                Return ResourceManager.GetString("Pleaseenterquntityproduct", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterRealNumberandDontduplicateDot() As String
            Get
                Return ResourceManager.GetString("PleaseEnterRealNumberandDontduplicateDot", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterreceiptnumber() As String
            Get
                Return ResourceManager.GetString("Pleaseenterreceiptnumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterreceiptvalue() As String
            Get
                Return ResourceManager.GetString("Pleaseenterreceiptvalue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterreceiptvaluegreaterthanzero() As String
            Get
                Return ResourceManager.GetString("Pleaseenterreceiptvaluegreaterthanzero", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterRegion() As String
            Get
                Return ResourceManager.GetString("PleaseEnterRegion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseenterReturnProductPassword() As String
            Get
                Return ResourceManager.GetString("PleaseenterReturnProductPassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseenterSamplePassword() As String
            Get
                Return ResourceManager.GetString("PleaseenterSamplePassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterSN() As String
            Get
                Return ResourceManager.GetString("PleaseEnterSN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseenterStaffMealPassword() As String
            Get
                Return ResourceManager.GetString("PleaseenterStaffMealPassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterStartBlack() As String
            Get
                Return ResourceManager.GetString("PleaseEnterStartBlack", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterTheArabicProductDescription() As String
            Get
                Return ResourceManager.GetString("PleaseEnterTheArabicProductDescription", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterthebalancecode() As String
            Get
                Return ResourceManager.GetString("Pleaseenterthebalancecode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterthecontractvalue() As String
            Get
                Return ResourceManager.GetString("Pleaseenterthecontractvalue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterthecurrentmileagevalue() As String
            Get
                Return ResourceManager.GetString("Pleaseenterthecurrentmileagevalue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property pleaseenterthecustomernameorchoosehimherfromthelist() As String
            Get
                Return ResourceManager.GetString("pleaseenterthecustomernameorchoosehimherfromthelist", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterTheEnglishProductDescription() As String
            Get
                Return ResourceManager.GetString("PleaseEnterTheEnglishProductDescription", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseentertheprice() As String
            Get
                Return ResourceManager.GetString("Pleaseentertheprice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseentertherepositoryname() As String
            Get
                Return ResourceManager.GetString("Pleaseentertherepositoryname", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseentertheselectionofthesavefile() As String
            Get
                Return ResourceManager.GetString("Pleaseentertheselectionofthesavefile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterthestartcode() As String
            Get
                Return ResourceManager.GetString("Pleaseenterthestartcode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property pleaseenterthevaluethatisgreaterthanzero() As String
            Get
                Return ResourceManager.GetString("pleaseenterthevaluethatisgreaterthanzero", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseEnterTimeValue() As String
            Get
                Return ResourceManager.GetString("PleaseEnterTimeValue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseenterWastedPassword() As String
            Get
                Return ResourceManager.GetString("PleaseenterWastedPassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenterweight() As String
            Get
                Return ResourceManager.GetString("Pleaseenterweight", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseenteryourpurchaseinvoicenumber() As String
            Get
                Return ResourceManager.GetString("Pleaseenteryourpurchaseinvoicenumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property pleasegenerateanewbarcode() As String
            Get
                Return ResourceManager.GetString("pleasegenerateanewbarcode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseInsertBarcodeTable() As String
            Get
                Return ResourceManager.GetString("PleaseInsertBarcodeTable", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseInsertTableName() As String
            Get
                Return ResourceManager.GetString("PleaseInsertTableName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseInterSupplierInvoice() As String
            Get
                Return ResourceManager.GetString("PleaseInterSupplierInvoice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseleavethefieldblank() As String
            Get
                Return ResourceManager.GetString("Pleaseleavethefieldblank", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseMustIntegerNumberInQuantityFeild() As String
            Get
                Return ResourceManager.GetString("PleaseMustIntegerNumberInQuantityFeild", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleasereviewyoursystemadministratortoobtainanewusernumber() As String
            Get
                Return ResourceManager.GetString("Pleasereviewyoursystemadministratortoobtainanewusernumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelect() As String
            Get
                Return ResourceManager.GetString("PleaseSelect", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectaGroupStatus() As String
            Get
                Return ResourceManager.GetString("PleaseSelectaGroupStatus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseselectalargerquantitythanspecifiedbecausethelowestnumberisallowed() As String
            Get
                Return ResourceManager.GetString("Pleaseselectalargerquantitythanspecifiedbecausethelowestnumberisallowed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectCustomer() As String
            Get
                Return ResourceManager.GetString("PleaseSelectCustomer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectGroup() As String
            Get
                Return ResourceManager.GetString("PleaseSelectGroup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectInformation() As String
            Get
                Return ResourceManager.GetString("PleaseSelectInformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectItem() As String
            Get
                Return ResourceManager.GetString("PleaseSelectItem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectMainCategorieAndSubCategories() As String
            Get
                Return ResourceManager.GetString("PleaseSelectMainCategorieAndSubCategories", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectMainGroup() As String
            Get
                Return ResourceManager.GetString("PleaseSelectMainGroup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectMethodView() As String
            Get
                Return ResourceManager.GetString("PleaseSelectMethodView", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectOneItemAtMinimum() As String
            Get
                Return ResourceManager.GetString("PleaseSelectOneItemAtMinimum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property pleaseselectproduct() As String
            Get
                Return ResourceManager.GetString("pleaseselectproduct", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectSubGroup() As String
            Get
                Return ResourceManager.GetString("PleaseSelectSubGroup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectSupplier() As String
            Get
                Return ResourceManager.GetString("PleaseSelectSupplier", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectSupplierBillNo() As String
            Get
                Return ResourceManager.GetString("PleaseSelectSupplierBillNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseselecttheconfigurationtypeforthefile() As String
            Get
                Return ResourceManager.GetString("Pleaseselecttheconfigurationtypeforthefile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseselectthecustomer() As String
            Get
                Return ResourceManager.GetString("Pleaseselectthecustomer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseselectthefileexportauthoritybeforesaving() As String
            Get
                Return ResourceManager.GetString("Pleaseselectthefileexportauthoritybeforesaving", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pleaseselectthemaingroup() As String
            Get
                Return ResourceManager.GetString("Pleaseselectthemaingroup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSelectWhareHouse() As String
            Get
                Return ResourceManager.GetString("PleaseSelectWhareHouse", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSureComputerDateAndTimeIsCorrect() As String
            Get
                Return ResourceManager.GetString("PleaseSureComputerDateAndTimeIsCorrect", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseSureTheNetworkCableBetweenMacheenAndRouterIsConeected() As String
            Get
                Return ResourceManager.GetString("PleaseSureTheNetworkCableBetweenMacheenAndRouterIsConeected", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseUsedJustFilesImage() As String
            Get
                Return ResourceManager.GetString("PleaseUsedJustFilesImage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseUseOnlyImageFile() As String
            Get
                Return ResourceManager.GetString("PleaseUseOnlyImageFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlzCallAdmin() As String
            Get
                Return ResourceManager.GetString("PlzCallAdmin", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlzCheckCardInfo() As String
            Get
                Return ResourceManager.GetString("PlzCheckCardInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlzConnectNet() As String
            Get
                Return ResourceManager.GetString("PlzConnectNet", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlzContactTech() As String
            Get
                Return ResourceManager.GetString("PlzContactTech", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlzEnterCompanyInfo() As String
            Get
                Return ResourceManager.GetString("PlzEnterCompanyInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlzEnterComputerNm() As String
            Get
                Return ResourceManager.GetString("PlzEnterComputerNm", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlzEnterCvv2() As String
            Get
                Return ResourceManager.GetString("PlzEnterCvv2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlzEnterNewPoint() As String
            Get
                Return ResourceManager.GetString("PlzEnterNewPoint", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlzEnterPwd() As String
            Get
                Return ResourceManager.GetString("PlzEnterPwd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlzEnterValidMonth() As String
            Get
                Return ResourceManager.GetString("PlzEnterValidMonth", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlzEnterValidYear() As String
            Get
                Return ResourceManager.GetString("PlzEnterValidYear", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Plzenteryourcvv2Threedigits() As String
            Get
                Return ResourceManager.GetString("Plzenteryourcvv2Threedigits", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PlzSelectBranch() As String
            Get
                Return ResourceManager.GetString("PlzSelectBranch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PointofSale() As String
            Get
                Return ResourceManager.GetString("PointofSale", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Postingnotcomplitepleaseselectpathfromsettings() As String
            Get
                Return ResourceManager.GetString("Postingnotcomplitepleaseselectpathfromsettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PremuimValueMustBeEqualTotal() As String
            Get
                Return ResourceManager.GetString("PremuimValueMustBeEqualTotal", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PriceCheckerTitle() As String
            Get
                Return ResourceManager.GetString("PriceCheckerTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PrintCard() As String
            Get
                Return ResourceManager.GetString("PrintCard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Printcardnumber() As String
            Get
                Return ResourceManager.GetString("Printcardnumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Printing() As String
            Get
                Return ResourceManager.GetString("Printing", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Processwassuccessfullyreplacetheoldimage() As String
            Get
                Return ResourceManager.GetString("Processwassuccessfullyreplacetheoldimage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProductNote() As String
            Get
                Return ResourceManager.GetString("ProductNote", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProductsandRelatedItems() As String
            Get
                Return ResourceManager.GetString("ProductsandRelatedItems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProgramopencashUnattachedonversionpleaserefertotheofficial() As String
            Get
                Return ResourceManager.GetString("ProgramopencashUnattachedonversionpleaserefertotheofficial", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProgramSettings() As String
            Get
                Return ResourceManager.GetString("ProgramSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PurchaseInv() As String
            Get
                Return ResourceManager.GetString("PurchaseInv", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PurchaseOrder() As String
            Get
                Return ResourceManager.GetString("PurchaseOrder", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PurchaseOrderTransfNo() As String
            Get
                Return ResourceManager.GetString("PurchaseOrderTransfNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PurchasesInvoice() As String
            Get
                Return ResourceManager.GetString("PurchasesInvoice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PurTransNo() As String
            Get
                Return ResourceManager.GetString("PurTransNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Qty() As String
            Get
                Return ResourceManager.GetString("Qty", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QuantityDeletedSuccessfully() As String
            Get
                Return ResourceManager.GetString("QuantityDeletedSuccessfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Quantityofinputmaterialwithinthebarcodeisincorrect() As String
            Get
                Return ResourceManager.GetString("Quantityofinputmaterialwithinthebarcodeisincorrect", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Quantitytobetransferredisgreaterthantheavailablequantity() As String
            Get
                Return ResourceManager.GetString("Quantitytobetransferredisgreaterthantheavailablequantity", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReceiptVoucher() As String
            Get
                Return ResourceManager.GetString("ReceiptVoucher", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RegisterdPrevious() As String
            Get
                Return ResourceManager.GetString("RegisterdPrevious", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RegistratonSuss() As String
            Get
                Return ResourceManager.GetString("RegistratonSuss", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RelatedMaterialOfProduct() As String
            Get
                Return ResourceManager.GetString("RelatedMaterialOfProduct", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Replacepicture() As String
            Get
                Return ResourceManager.GetString("Replacepicture", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Replacetheimage() As String
            Get
                Return ResourceManager.GetString("Replacetheimage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReplaysSuccesfully() As String
            Get
                Return ResourceManager.GetString("ReplaysSuccesfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RequestID() As String
            Get
                Return ResourceManager.GetString("RequestID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Return1() As String
            Get
                Return ResourceManager.GetString("Return1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReturnCardCompleted() As String
            Get
                Return ResourceManager.GetString("ReturnCardCompleted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReturnCardNotComplete() As String
            Get
                Return ResourceManager.GetString("ReturnCardNotComplete", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReturnProduct() As String
            Get
                Return ResourceManager.GetString("ReturnProduct", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReturnPurchase() As String
            Get
                Return ResourceManager.GetString("ReturnPurchase", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Returnquantitylargestofthequantitysold() As String
            Get
                Return ResourceManager.GetString("Returnquantitylargestofthequantitysold", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReturnSales() As String
            Get
                Return ResourceManager.GetString("ReturnSales", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Rewritethedistance() As String
            Get
                Return ResourceManager.GetString("Rewritethedistance", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property S() As String
            Get
                Return ResourceManager.GetString("S", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Salemustemptytablebeforeshutdown() As String
            Get
                Return ResourceManager.GetString("Salemustemptytablebeforeshutdown", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SalesAccounting() As String
            Get
                Return ResourceManager.GetString("SalesAccounting", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SalesInvoice() As String
            Get
                Return ResourceManager.GetString("SalesInvoice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SalesMan() As String
            Get
                Return ResourceManager.GetString("SalesMan", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SalesRep() As String
            Get
                Return ResourceManager.GetString("SalesRep", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Save() As String
            Get
                Return ResourceManager.GetString("Save", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SaveComplitedSuccesfully() As String
            Get
                Return ResourceManager.GetString("SaveComplitedSuccesfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SavedDoneOn() As String
            Get
                Return ResourceManager.GetString("SavedDoneOn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SaveDoesnotComplitedSuccesfully() As String
            Get
                Return ResourceManager.GetString("SaveDoesnotComplitedSuccesfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SavedSuccessfully() As String
            Get
                Return ResourceManager.GetString("SavedSuccessfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SaveFail() As String
            Get
                Return ResourceManager.GetString("SaveFail", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SaveIsDoneOn() As String
            Get
                Return ResourceManager.GetString("SaveIsDoneOn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SavePrintCard() As String
            Get
                Return ResourceManager.GetString("SavePrintCard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SavePrintCardAsVisaNo() As String
            Get
                Return ResourceManager.GetString("SavePrintCardAsVisaNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Scales() As String
            Get
                Return ResourceManager.GetString("Scales", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SelectCoustomer() As String
            Get
                Return ResourceManager.GetString("SelectCoustomer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SelectStore() As String
            Get
                Return ResourceManager.GetString("SelectStore", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SequenceErrorPleaseaddItemBalanceNumber() As String
            Get
                Return ResourceManager.GetString("SequenceErrorPleaseaddItemBalanceNumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ServerConnection() As String
            Get
                Return ResourceManager.GetString("ServerConnection", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ServerConnectionUpdate() As String
            Get
                Return ResourceManager.GetString("ServerConnectionUpdate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ServerNameandDatabaseBlankField() As String
            Get
                Return ResourceManager.GetString("ServerNameandDatabaseBlankField", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SettingCaption() As String
            Get
                Return ResourceManager.GetString("SettingCaption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Seven() As String
            Get
                Return ResourceManager.GetString("Seven", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Seventy() As String
            Get
                Return ResourceManager.GetString("Seventy", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Shortcutgroupinformation() As String
            Get
                Return ResourceManager.GetString("Shortcutgroupinformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Six() As String
            Get
                Return ResourceManager.GetString("Six", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Sixty() As String
            Get
                Return ResourceManager.GetString("Sixty", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareOpenCashNotAttachWithFilesProgramPleaseCallTechnicalSupport() As String
            Get
                Return ResourceManager.GetString("SoftwareOpenCashNotAttachWithFilesProgramPleaseCallTechnicalSupport", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SomsItemsquantitytobetransferredisgreaterthantheavailablequantity() As String
            Get
                Return ResourceManager.GetString("SomsItemsquantitytobetransferredisgreaterthantheavailablequantity", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SplOffer() As String
            Get
                Return ResourceManager.GetString("SplOffer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property String1() As String
            Get
                Return ResourceManager.GetString("String1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubAccTrans() As String
            Get
                Return ResourceManager.GetString("SubAccTrans", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubAddItemsShortGroup() As String
            Get
                Return ResourceManager.GetString("SubAddItemsShortGroup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubAllert() As String
            Get
                Return ResourceManager.GetString("SubAllert", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubAlternativeItems() As String
            Get
                Return ResourceManager.GetString("SubAlternativeItems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubBackupData() As String
            Get
                Return ResourceManager.GetString("SubBackupData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubBankInfo() As String
            Get
                Return ResourceManager.GetString("SubBankInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubBeginCash() As String
            Get
                Return ResourceManager.GetString("SubBeginCash", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubBoolSettings() As String
            Get
                Return ResourceManager.GetString("SubBoolSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubBranch() As String
            Get
                Return ResourceManager.GetString("SubBranch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubBranchInfo() As String
            Get
                Return ResourceManager.GetString("SubBranchInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCandidatematerialsforOffering() As String
            Get
                Return ResourceManager.GetString("SubCandidatematerialsforOffering", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCashDrawarTrans() As String
            Get
                Return ResourceManager.GetString("SubCashDrawarTrans", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCashInBranch() As String
            Get
                Return ResourceManager.GetString("SubCashInBranch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubChangeRateItem() As String
            Get
                Return ResourceManager.GetString("SubChangeRateItem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubChecksBook() As String
            Get
                Return ResourceManager.GetString("SubChecksBook", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubchecksRpt() As String
            Get
                Return ResourceManager.GetString("SubchecksRpt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCities() As String
            Get
                Return ResourceManager.GetString("SubCities", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCompaniesDef() As String
            Get
                Return ResourceManager.GetString("SubCompaniesDef", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCompany() As String
            Get
                Return ResourceManager.GetString("SubCompany", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubContracts() As String
            Get
                Return ResourceManager.GetString("SubContracts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCreateChequ() As String
            Get
                Return ResourceManager.GetString("SubCreateChequ", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCurrecny() As String
            Get
                Return ResourceManager.GetString("SubCurrecny", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCust() As String
            Get
                Return ResourceManager.GetString("SubCust", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCustAccRep() As String
            Get
                Return ResourceManager.GetString("SubCustAccRep", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCustGroup() As String
            Get
                Return ResourceManager.GetString("SubCustGroup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCustomers() As String
            Get
                Return ResourceManager.GetString("SubCustomers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCustomersDefen() As String
            Get
                Return ResourceManager.GetString("SubCustomersDefen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCustomersGroups() As String
            Get
                Return ResourceManager.GetString("SubCustomersGroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubCustSMS() As String
            Get
                Return ResourceManager.GetString("SubCustSMS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Subdelegate() As String
            Get
                Return ResourceManager.GetString("Subdelegate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubEmployeetimeReport() As String
            Get
                Return ResourceManager.GetString("SubEmployeetimeReport", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubEnterExpenses() As String
            Get
                Return ResourceManager.GetString("SubEnterExpenses", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubEnterExpensesType() As String
            Get
                Return ResourceManager.GetString("SubEnterExpensesType", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubEnterPremuims() As String
            Get
                Return ResourceManager.GetString("SubEnterPremuims", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubExpensesRep() As String
            Get
                Return ResourceManager.GetString("SubExpensesRep", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubexpireItems() As String
            Get
                Return ResourceManager.GetString("SubexpireItems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubFollowupchecks() As String
            Get
                Return ResourceManager.GetString("SubFollowupchecks", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubFreeTaxImage() As String
            Get
                Return ResourceManager.GetString("SubFreeTaxImage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubGiftVoucher() As String
            Get
                Return ResourceManager.GetString("SubGiftVoucher", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubGiftVoucherRep() As String
            Get
                Return ResourceManager.GetString("SubGiftVoucherRep", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubGroupsAndItsShortcutGroups() As String
            Get
                Return ResourceManager.GetString("SubGroupsAndItsShortcutGroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubGroupUserDef() As String
            Get
                Return ResourceManager.GetString("SubGroupUserDef", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubImportExcel() As String
            Get
                Return ResourceManager.GetString("SubImportExcel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubInventoryofmaterials() As String
            Get
                Return ResourceManager.GetString("SubInventoryofmaterials", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubItemMoveingRep() As String
            Get
                Return ResourceManager.GetString("SubItemMoveingRep", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubItemRelated() As String
            Get
                Return ResourceManager.GetString("SubItemRelated", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubItemRep() As String
            Get
                Return ResourceManager.GetString("SubItemRep", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubItemsDef() As String
            Get
                Return ResourceManager.GetString("SubItemsDef", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubItemsNotes() As String
            Get
                Return ResourceManager.GetString("SubItemsNotes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubMainGroups() As String
            Get
                Return ResourceManager.GetString("SubMainGroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubMasterCard() As String
            Get
                Return ResourceManager.GetString("SubMasterCard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubMoveingFromBranch() As String
            Get
                Return ResourceManager.GetString("SubMoveingFromBranch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubMoveingToBranch() As String
            Get
                Return ResourceManager.GetString("SubMoveingToBranch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubMovingQtyBarc() As String
            Get
                Return ResourceManager.GetString("SubMovingQtyBarc", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubNetTaxReport() As String
            Get
                Return ResourceManager.GetString("SubNetTaxReport", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubOffers() As String
            Get
                Return ResourceManager.GetString("SubOffers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubOffersDetails() As String
            Get
                Return ResourceManager.GetString("SubOffersDetails", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubOffersPrice() As String
            Get
                Return ResourceManager.GetString("SubOffersPrice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubOpenAndClosePoint() As String
            Get
                Return ResourceManager.GetString("SubOpenAndClosePoint", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubOrderScreenSettings() As String
            Get
                Return ResourceManager.GetString("SubOrderScreenSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubPayDebitSupp() As String
            Get
                Return ResourceManager.GetString("SubPayDebitSupp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubPayDiptCust() As String
            Get
                Return ResourceManager.GetString("SubPayDiptCust", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubPoints() As String
            Get
                Return ResourceManager.GetString("SubPoints", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubPremuims() As String
            Get
                Return ResourceManager.GetString("SubPremuims", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubPremuimsRep() As String
            Get
                Return ResourceManager.GetString("SubPremuimsRep", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubPrintBarcode() As String
            Get
                Return ResourceManager.GetString("SubPrintBarcode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubPrintBarcodeItems() As String
            Get
                Return ResourceManager.GetString("SubPrintBarcodeItems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubProfitablematerials() As String
            Get
                Return ResourceManager.GetString("SubProfitablematerials", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubPurchaseInvoice() As String
            Get
                Return ResourceManager.GetString("SubPurchaseInvoice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubPurchaseOrder() As String
            Get
                Return ResourceManager.GetString("SubPurchaseOrder", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubPurchaseRep() As String
            Get
                Return ResourceManager.GetString("SubPurchaseRep", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubPurchases() As String
            Get
                Return ResourceManager.GetString("SubPurchases", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubQuestionCash() As String
            Get
                Return ResourceManager.GetString("SubQuestionCash", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubRecivedCheck() As String
            Get
                Return ResourceManager.GetString("SubRecivedCheck", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubRegion() As String
            Get
                Return ResourceManager.GetString("SubRegion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubRestMain() As String
            Get
                Return ResourceManager.GetString("SubRestMain", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubReturnPurchase() As String
            Get
                Return ResourceManager.GetString("SubReturnPurchase", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubReturnSale() As String
            Get
                Return ResourceManager.GetString("SubReturnSale", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubScaleBarcodeSettings() As String
            Get
                Return ResourceManager.GetString("SubScaleBarcodeSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubScaleSettings() As String
            Get
                Return ResourceManager.GetString("SubScaleSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubServiceSetting() As String
            Get
                Return ResourceManager.GetString("SubServiceSetting", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubSettings() As String
            Get
                Return ResourceManager.GetString("SubSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubShortsGroups() As String
            Get
                Return ResourceManager.GetString("SubShortsGroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubStore() As String
            Get
                Return ResourceManager.GetString("SubStore", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubSubGroups() As String
            Get
                Return ResourceManager.GetString("SubSubGroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubSuppAccRep() As String
            Get
                Return ResourceManager.GetString("SubSuppAccRep", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubSuppliers() As String
            Get
                Return ResourceManager.GetString("SubSuppliers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubTabelGroups() As String
            Get
                Return ResourceManager.GetString("SubTabelGroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubTabelSettings() As String
            Get
                Return ResourceManager.GetString("SubTabelSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubTax() As String
            Get
                Return ResourceManager.GetString("SubTax", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubThestagnantmaterials() As String
            Get
                Return ResourceManager.GetString("SubThestagnantmaterials", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubTrans() As String
            Get
                Return ResourceManager.GetString("SubTrans", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubUnits() As String
            Get
                Return ResourceManager.GetString("SubUnits", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubUserDef() As String
            Get
                Return ResourceManager.GetString("SubUserDef", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubUsers() As String
            Get
                Return ResourceManager.GetString("SubUsers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubUsersPermission() As String
            Get
                Return ResourceManager.GetString("SubUsersPermission", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SubUserTime() As String
            Get
                Return ResourceManager.GetString("SubUserTime", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Successfully() As String
            Get
                Return ResourceManager.GetString("Successfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SuccessfullySavethefile() As String
            Get
                Return ResourceManager.GetString("SuccessfullySavethefile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Suppliers() As String
            Get
                Return ResourceManager.GetString("Suppliers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SureDeleteItem() As String
            Get
                Return ResourceManager.GetString("SureDeleteItem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property suspend() As String
            Get
                Return ResourceManager.GetString("suspend", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SystemInformation() As String
            Get
                Return ResourceManager.GetString("SystemInformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TaxableInvoice() As String
            Get
                Return ResourceManager.GetString("TaxableInvoice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TaxableInvoiceInvoiceWithTax() As String
            Get
                Return ResourceManager.GetString("TaxableInvoiceInvoiceWithTax", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TaxableInvoiceNotInvoiceWithTax() As String
            Get
                Return ResourceManager.GetString("TaxableInvoiceNotInvoiceWithTax", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Taxexcluded() As String
            Get
                Return ResourceManager.GetString("Taxexcluded", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Taxincluded() As String
            Get
                Return ResourceManager.GetString("Taxincluded", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TaxInformation() As String
            Get
                Return ResourceManager.GetString("TaxInformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ten() As String
            Get
                Return ResourceManager.GetString("Ten", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TheattachedmaterialwithopentableisnotavailablePleaseresetthetablesettingsagain() As String
            Get
                Return ResourceManager.GetString("TheattachedmaterialwithopentableisnotavailablePleaseresetthetablesettingsagain", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TheCacheOpenisnotincludedintheversion() As String
            Get
                Return ResourceManager.GetString("TheCacheOpenisnotincludedintheversion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Thecurrentdistancemustbegreaterthanorequaltothepreviousdistance() As String
            Get
                Return ResourceManager.GetString("Thecurrentdistancemustbegreaterthanorequaltothepreviousdistance", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TheDateOfThisContractIsOver() As String
            Get
                Return ResourceManager.GetString("TheDateOfThisContractIsOver", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Thefollowingproducthasreachedthelimitofrequest() As String
            Get
                Return ResourceManager.GetString("Thefollowingproducthasreachedthelimitofrequest", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Theinputdistanceislessthanthelastrecordeddistance() As String
            Get
                Return ResourceManager.GetString("Theinputdistanceislessthanthelastrecordeddistance", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ThenameoftheselectedcustomerdoesnothaveanycarsPleasespecifyorinsertthevehicle() As String
            Get
                Return ResourceManager.GetString("ThenameoftheselectedcustomerdoesnothaveanycarsPleasespecifyorinsertthevehicle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TheOfferPriceLessThanCost() As String
            Get
                Return ResourceManager.GetString("TheOfferPriceLessThanCost", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TheOfferPriceLessThanZero() As String
            Get
                Return ResourceManager.GetString("TheOfferPriceLessThanZero", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Therearenodatatomove() As String
            Get
                Return ResourceManager.GetString("Therearenodatatomove", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Thereisnoarticlewiththisnumber() As String
            Get
                Return ResourceManager.GetString("Thereisnoarticlewiththisnumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Thereisquantitynotenoughtocompleteproductionsdoyouwanttocontinue() As String
            Get
                Return ResourceManager.GetString("Thereisquantitynotenoughtocompleteproductionsdoyouwanttocontinue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Theresidualvalueisnotenoughtopaytheinvoicevalue() As String
            Get
                Return ResourceManager.GetString("Theresidualvalueisnotenoughtopaytheinvoicevalue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Therty() As String
            Get
                Return ResourceManager.GetString("Therty", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Theserialhasbeenenteredbefore() As String
            Get
                Return ResourceManager.GetString("Theserialhasbeenenteredbefore", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Theserialhasbeenenteredfortherequiredquantity() As String
            Get
                Return ResourceManager.GetString("Theserialhasbeenenteredfortherequiredquantity", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Thetimeincrementforthetableisnotcompleted() As String
            Get
                Return ResourceManager.GetString("Thetimeincrementforthetableisnotcompleted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TheValuelowerThanPrice() As String
            Get
                Return ResourceManager.GetString("TheValuelowerThanPrice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TheView() As String
            Get
                Return ResourceManager.GetString("TheView", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ThisbarcodecontainscalebarcodeandcontbedefineditPleasechangebarcode() As String
            Get
                Return ResourceManager.GetString("ThisbarcodecontainscalebarcodeandcontbedefineditPleasechangebarcode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ThisBarcodeUsedBefore() As String
            Get
                Return ResourceManager.GetString("ThisBarcodeUsedBefore", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Thisgroupcannotbecanceledbecauseitcontainsuserinformation() As String
            Get
                Return ResourceManager.GetString("Thisgroupcannotbecanceledbecauseitcontainsuserinformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ThisItemAddedDoyouwantEditUnitPrice() As String
            Get
                Return ResourceManager.GetString("ThisItemAddedDoyouwantEditUnitPrice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Thisitemalreadyused() As String
            Get
                Return ResourceManager.GetString("Thisitemalreadyused", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Thisitemalreadyusedandcantbedeleted() As String
            Get
                Return ResourceManager.GetString("Thisitemalreadyusedandcantbedeleted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ThisItemConflictWithOtherItem() As String
            Get
                Return ResourceManager.GetString("ThisItemConflictWithOtherItem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ThisItemIsSalePriceZero() As String
            Get
                Return ResourceManager.GetString("ThisItemIsSalePriceZero", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ThisMainCatUsedBefore() As String
            Get
                Return ResourceManager.GetString("ThisMainCatUsedBefore", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ThisnameAlreadyUsed() As String
            Get
                Return ResourceManager.GetString("ThisnameAlreadyUsed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ThisNumberForAnotherGroup() As String
            Get
                Return ResourceManager.GetString("ThisNumberForAnotherGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Thisofferusermaynotbedeleted() As String
            Get
                Return ResourceManager.GetString("Thisofferusermaynotbedeleted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ThisPointOpenInDate() As String
            Get
                Return ResourceManager.GetString("ThisPointOpenInDate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ThisSerialIsNotEntered() As String
            Get
                Return ResourceManager.GetString("ThisSerialIsNotEntered", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ThisSerialNoIsAllreadyExsist() As String
            Get
                Return ResourceManager.GetString("ThisSerialNoIsAllreadyExsist", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ThisTaxusedinitems() As String
            Get
                Return ResourceManager.GetString("ThisTaxusedinitems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Thisunitusedinitems() As String
            Get
                Return ResourceManager.GetString("Thisunitusedinitems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Thousand() As String
            Get
                Return ResourceManager.GetString("Thousand", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Thousand2() As String
            Get
                Return ResourceManager.GetString("Thousand2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Thousands() As String
            Get
                Return ResourceManager.GetString("Thousands", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Three() As String
            Get
                Return ResourceManager.GetString("Three", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TimeError() As String
            Get
                Return ResourceManager.GetString("TimeError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TimeLessThanNow() As String
            Get
                Return ResourceManager.GetString("TimeLessThanNow", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ToDate() As String
            Get
                Return ResourceManager.GetString("ToDate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Total() As String
            Get
                Return ResourceManager.GetString("Total", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Trans() As String
            Get
                Return ResourceManager.GetString("Trans", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TransactionsNumberNotCorrect() As String
            Get
                Return ResourceManager.GetString("TransactionsNumberNotCorrect", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Transfernotsuccessfullyforallitems() As String
            Get
                Return ResourceManager.GetString("Transfernotsuccessfullyforallitems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TransNotSuccesed() As String
            Get
                Return ResourceManager.GetString("TransNotSuccesed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TransSuccesed() As String
            Get
                Return ResourceManager.GetString("TransSuccesed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TransSupplFail() As String
            Get
                Return ResourceManager.GetString("TransSupplFail", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TransType() As String
            Get
                Return ResourceManager.GetString("TransType", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Twenty() As String
            Get
                Return ResourceManager.GetString("Twenty", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Two() As String
            Get
                Return ResourceManager.GetString("Two", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TwoDinar() As String
            Get
                Return ResourceManager.GetString("TwoDinar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TwoDolar() As String
            Get
                Return ResourceManager.GetString("TwoDolar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TypesOfCurrency() As String
            Get
                Return ResourceManager.GetString("TypesOfCurrency", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Typesofexpenses() As String
            Get
                Return ResourceManager.GetString("Typesofexpenses", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UknownBarcodenumber() As String
            Get
                Return ResourceManager.GetString("UknownBarcodenumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Unabletoaddtothedatabasepleasecheckofficial() As String
            Get
                Return ResourceManager.GetString("Unabletoaddtothedatabasepleasecheckofficial", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Unabletoconnecttothedatabase() As String
            Get
                Return ResourceManager.GetString("Unabletoconnecttothedatabase", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UnableToTranferToAccount() As String
            Get
                Return ResourceManager.GetString("UnableToTranferToAccount", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UnitConvertion() As String
            Get
                Return ResourceManager.GetString("UnitConvertion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UnitInformation() As String
            Get
                Return ResourceManager.GetString("UnitInformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Units() As String
            Get
                Return ResourceManager.GetString("Units", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UNKNOWNBarcodenumber() As String
            Get
                Return ResourceManager.GetString("UNKNOWNBarcodenumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UnKownItem() As String
            Get
                Return ResourceManager.GetString("UnKownItem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UnsuccessfullySaveProductDescriptionalreadyusedpleaseChooseanothername() As String
            Get
                Return ResourceManager.GetString("UnsuccessfullySaveProductDescriptionalreadyusedpleaseChooseanothername", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UpdateChangedInformation() As String
            Get
                Return ResourceManager.GetString("UpdateChangedInformation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UpdateData() As String
            Get
                Return ResourceManager.GetString("UpdateData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property updatedMaingroups() As String
            Get
                Return ResourceManager.GetString("updatedMaingroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Updatednotsuccessfullyforallitems() As String
            Get
                Return ResourceManager.GetString("Updatednotsuccessfullyforallitems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UpdateIsNotSuccess() As String
            Get
                Return ResourceManager.GetString("UpdateIsNotSuccess", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UpdateMassMsg() As String
            Get
                Return ResourceManager.GetString("UpdateMassMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UpdateSuccessfully() As String
            Get
                Return ResourceManager.GetString("UpdateSuccessfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UploadComp() As String
            Get
                Return ResourceManager.GetString("UploadComp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UploadNotComp() As String
            Get
                Return ResourceManager.GetString("UploadNotComp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UserAccountClosed() As String
            Get
                Return ResourceManager.GetString("UserAccountClosed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UserGroups() As String
            Get
                Return ResourceManager.GetString("UserGroups", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property validcvv() As String
            Get
                Return ResourceManager.GetString("validcvv", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ValueOfConversionMustBeGreaterThan0() As String
            Get
                Return ResourceManager.GetString("ValueOfConversionMustBeGreaterThan0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property wait() As String
            Get
                Return ResourceManager.GetString("wait", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WaitingReport() As String
            Get
                Return ResourceManager.GetString("WaitingReport", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Warning() As String
            Get
                Return ResourceManager.GetString("Warning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WarningFoundInvoicewithoutPricesforsomeitems() As String
            Get
                Return ResourceManager.GetString("WarningFoundInvoicewithoutPricesforsomeitems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WARNINGLastOperationFaildPleaseSendOperationCODE900toinfopellatocom() As String
            Get
                Return ResourceManager.GetString("WARNINGLastOperationFaildPleaseSendOperationCODE900toinfopellatocom", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WhereHouse() As String
            Get
                Return ResourceManager.GetString("WhereHouse", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WorningThisNameAlreadyUsed() As String
            Get
                Return ResourceManager.GetString("WorningThisNameAlreadyUsed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WrongPassword() As String
            Get
                Return ResourceManager.GetString("WrongPassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Year() As String
            Get
                Return ResourceManager.GetString("Year", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property YouAlreadyMadDiscountforthisitembefore() As String
            Get
                Return ResourceManager.GetString("YouAlreadyMadDiscountforthisitembefore", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property YouAlredyCheckout() As String
            Get
                Return ResourceManager.GetString("YouAlredyCheckout", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property YoucannotdeletethiscustomerbecausehehasInvoicesSaleNo() As String
            Get
                Return ResourceManager.GetString("YoucannotdeletethiscustomerbecausehehasInvoicesSaleNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property YoucannotdeletethiscustomerbecausehehasreservedtheListofItemsNo() As String
            Get
                Return ResourceManager.GetString("YoucannotdeletethiscustomerbecausehehasreservedtheListofItemsNo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property YouCannotdeletethisGroupBecauseitscontainstables() As String
            Get
                Return ResourceManager.GetString("YouCannotdeletethisGroupBecauseitscontainstables", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Youdontspecifythefilepath() As String
            Get
                Return ResourceManager.GetString("Youdontspecifythefilepath", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Youhaveenteredbarcodeinsteadofthesaleprice() As String
            Get
                Return ResourceManager.GetString("Youhaveenteredbarcodeinsteadofthesaleprice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Youmustenterapricegreaterthan0sothatyoucancompletetheprocessofplacingthenewprice() As String
            Get
                Return ResourceManager.GetString("Youmustenterapricegreaterthan0sothatyoucancompletetheprocessofplacingthenewprice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Youmustenteraquantityforthisitem() As String
            Get
                Return ResourceManager.GetString("Youmustenteraquantityforthisitem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Youmustentertheitemnumber() As String
            Get
                Return ResourceManager.GetString("Youmustentertheitemnumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property youmustselectfoodstamp() As String
            Get
                Return ResourceManager.GetString("youmustselectfoodstamp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ZeroLength() As String
            Get
                Return ResourceManager.GetString("ZeroLength", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ZipCode() As String
            Get
                Return ResourceManager.GetString("ZipCode", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
