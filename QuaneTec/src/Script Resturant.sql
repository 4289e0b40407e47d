-- Script Resturant.sql: the program's database schema, run by the first-run wizard (frm_DbName)
-- after "Create database". BranchsData.ExecuteQuery splits this file on the batch separator
-- word (upper case, anywhere in the text, so it is written nowhere else, not even in a comment)
-- and runs every piece as its own batch inside the new database. Tables, views, functions and
-- procedures are written from the code that uses them; the rows at the end are the ones the
-- program expects to find in a new database.

CREATE TABLE [dbo].[Acc_AccountDetail] (
    [AccountChartID] nvarchar(max) NULL,
    [AccountCust] bit NULL DEFAULT 0,
    [AccountDetaiAge] int NULL DEFAULT 0,
    [AccountDetaiBalance] float NULL DEFAULT 0,
    [AccountDetaiBalanceCurrency] float NULL DEFAULT 0,
    [AccountDetaiConvertor] float NULL DEFAULT 0,
    [AccountDetailBudget] float NULL DEFAULT 0,
    [AccountDetailExp] bit NULL DEFAULT 0,
    [AccountDetailID] nvarchar(450) NULL,
    [AccountDetailNameAr] nvarchar(200) NULL,
    [AccountDetailNameEn] nvarchar(200) NULL,
    [AccountDetaiNotes] nvarchar(200) NULL,
    [AccountDetaiSalesMan] int NULL DEFAULT 0,
    [AccountTypeCust] int NULL DEFAULT 0,
    [AccountTypeID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [BudgetIncome] int NULL DEFAULT 0,
    [CommBrandDate] datetime NULL,
    [CommNameDate] datetime NULL,
    [CompanyID] int NULL DEFAULT 0,
    [CompanyType] int NULL DEFAULT 0,
    [CostCenterID] int NULL DEFAULT 0,
    [CurrencyID] int NULL DEFAULT 0,
    [Cust_Addres] nvarchar(200) NULL,
    [Cust_Max] float NULL DEFAULT 0,
    [Cust_Max_ok] bit NULL DEFAULT 0,
    [Cust_Tel] nvarchar(50) NULL,
    [dateCRno] datetime NULL,
    [DeptOrCredit] int NULL DEFAULT 0,
    [DisableAccount] bit NULL DEFAULT 0,
    [Email] nvarchar(max) NULL,
    [Fax] nvarchar(max) NULL,
    [ISCheck] bit NULL DEFAULT 0,
    [IsReceivable] bit NULL DEFAULT 0,
    [Phone2] nvarchar(max) NULL,
    [RegionID] int NULL DEFAULT 0,
    [RegistrationDate] datetime NULL,
    [TypeAccount] bit NULL DEFAULT 0,
    [AccountDetailMaxID] nvarchar(4) NULL,
    [AccountType] nvarchar(max) NULL,
    [Cust_Box] nvarchar(50) NULL,
    [CRno] nvarchar(max) NULL,
    [BuildingNationalID] nvarchar(max) NULL,
    [ResponsiblePerson] nvarchar(max) NULL,
    [CommName] nvarchar(max) NULL,
    [CommBrand] nvarchar(max) NULL,
    [CompanyTaxNumber] nvarchar(max) NULL,
    [Cust_PostalCode] nvarchar(50) NULL,
    [Cust_Website] nvarchar(200) NULL
);
GO
CREATE TABLE [dbo].[Acc_Gen_SettingAccount] (
    [ID] int NULL DEFAULT 0,
    [accountNo] nvarchar(450) NULL,
    [TypeAccount] int NULL DEFAULT 0,
    [CompanyID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Acc_Gen_SettingVoucher] (
    [ID] int NULL DEFAULT 0,
    [VoucherNo] nvarchar(255) NULL,
    [TypeVoucher] int NULL DEFAULT 0,
    [CompanyID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Acc_Tran_day] (
    [AccountDetailNO] nvarchar(max) NULL,
    [BranchID] int NULL DEFAULT 0,
    [C_Credit] float NULL DEFAULT 0,
    [C_Debt] float NULL DEFAULT 0,
    [CConverter] float NULL DEFAULT 0,
    [cname] nvarchar(100) NULL,
    [CompanyID] int NULL DEFAULT 0,
    [CostCenter] int NULL DEFAULT 0,
    [Credit] float NULL DEFAULT 0,
    [CurrancyID] int NULL DEFAULT 0,
    [Debt] float NULL DEFAULT 0,
    [First] bit NULL DEFAULT 0,
    [Fix] smallint NULL DEFAULT 0,
    [FixMonth] int NULL DEFAULT 0,
    [Fname1] nvarchar(200) NULL,
    [Fname2] nvarchar(200) NULL,
    [last] bit NULL DEFAULT 0,
    [Month] int NULL DEFAULT 0,
    [SalesMan] int NULL DEFAULT 0,
    [Subject] nvarchar(max) NULL,
    [TranNumber] float NULL DEFAULT 0,
    [TranStatusID] int NULL DEFAULT 0,
    [TranType] int NULL DEFAULT 0,
    [UserName] nvarchar(200) NULL,
    [UserTypeID] int NULL DEFAULT 0,
    [Vo_date] date NULL,
    [Vo_no] int NULL DEFAULT 0,
    [VoutcherTypeNo] int NULL DEFAULT 0,
    [Year] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Acc_VoutcherType] (
    [AccountCredit] nvarchar(450) NULL,
    [AccountDept] nvarchar(450) NULL,
    [BranchID] int NULL DEFAULT 0,
    [CompanyID] int NULL DEFAULT 0,
    [VoutcherTypeChartID] int NULL DEFAULT 0,
    [VoutcherTypeID] int NULL DEFAULT 0,
    [VoutcherTypeNameAr] nvarchar(255) NULL,
    [VoutcherTypeNameEn] nvarchar(255) NULL,
    [VoutcherTypes] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[AccountDetail] (
    [AccountCust] bit NULL DEFAULT 0,
    [AccountDetaiAge] int NULL DEFAULT 0,
    [AccountDetaiBalance] float NULL DEFAULT 0,
    [AccountDetaiBalanceCurrency] float NULL DEFAULT 0,
    [AccountDetaiConvertor] float NULL DEFAULT 0,
    [AccountDetailBudget] float NULL DEFAULT 0,
    [AccountDetailExp] bit NULL DEFAULT 0,
    [AccountDetailID] nvarchar(450) NULL,
    [AccountDetaiSalesMan] int NULL DEFAULT 0,
    [AccountTypeCust] int NULL DEFAULT 0,
    [AccountTypeID] int NULL DEFAULT 0,
    [BudgetIncome] int NULL DEFAULT 0,
    [CommBrandDate] datetime NULL,
    [CommNameDate] datetime NULL,
    [CompanyType] int NULL DEFAULT 0,
    [CostCenterID] int NULL DEFAULT 0,
    [CurrencyID] int NULL DEFAULT 0,
    [Cust_Max] float NULL DEFAULT 0,
    [Cust_Max_ok] bit NULL DEFAULT 0,
    [dateCRno] datetime NULL,
    [DeptOrCredit] int NULL DEFAULT 0,
    [DisableAccount] bit NULL DEFAULT 0,
    [ISCheck] bit NULL DEFAULT 0,
    [IsReceivable] bit NULL DEFAULT 0,
    [RegionID] int NULL DEFAULT 0,
    [RegistrationDate] datetime NULL,
    [TypeAccount] bit NULL DEFAULT 0,
    [AccountDetailMaxID] nvarchar(4) NULL,
    [AccountChartID] nvarchar(max) NULL,
    [AccountDetailNameEn] nvarchar(200) NULL,
    [AccountDetailNameAr] nvarchar(200) NULL,
    [AccountType] nvarchar(max) NULL,
    [AccountDetaiNotes] nvarchar(200) NULL,
    [Cust_Tel] nvarchar(50) NULL,
    [Cust_Box] nvarchar(50) NULL,
    [Cust_Addres] nvarchar(200) NULL,
    [CRno] nvarchar(max) NULL,
    [BuildingNationalID] nvarchar(max) NULL,
    [ResponsiblePerson] nvarchar(max) NULL,
    [Phone2] nvarchar(max) NULL,
    [Fax] nvarchar(max) NULL,
    [Email] nvarchar(max) NULL,
    [CommName] nvarchar(max) NULL,
    [CommBrand] nvarchar(max) NULL,
    [CompanyTaxNumber] nvarchar(max) NULL,
    [Cust_PostalCode] nvarchar(50) NULL,
    [Cust_Website] nvarchar(200) NULL
);
GO
CREATE TABLE [dbo].[AccountIntegration] (
    [BoxAccount] nvarchar(450) NULL,
    [BranchID] int NULL DEFAULT 1,
    [CompanyID] int NULL DEFAULT 1,
    [CompID] int NULL DEFAULT 1,
    [PurchasesAccount] nvarchar(450) NULL,
    [ReturnPurchasesAccount] nvarchar(450) NULL,
    [ReturnSalesAccount] nvarchar(450) NULL,
    [SalesAccount] nvarchar(450) NULL,
    [TaxAccount] nvarchar(450) NULL
);
GO
CREATE TABLE [dbo].[ActionAccount] (
    [BranchID] int NULL DEFAULT 0,
    [CompanyID] int NULL DEFAULT 1,
    [CompID] int NULL DEFAULT 0,
    [Total] float NULL DEFAULT 0,
    [Vo_Date] datetime NULL,
    [Vo_no] int NULL DEFAULT 0,
    [vo_Type] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[ActionDate] (
    [Auto_Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [ThisDate] datetime NULL,
    [ThisNumber] int NULL DEFAULT 0,
    [ThisNumber2] nvarchar(255) NULL,
    [ThisString] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[ActionUser] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [INumber] float NULL DEFAULT 0,
    [INumber2] float NULL DEFAULT 0,
    [INumber3] nvarchar(255) NULL,
    [INumber4] float NULL DEFAULT 0,
    [IString] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[Additional_Barcode] (
    [additional_barcode] nvarchar(255) NULL,
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [main_barcode] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[AlternativeBarcode] (
    [AlternativeBarcode] nvarchar(255) NULL,
    [BranchID] int NULL DEFAULT 1,
    [CompID] int NULL DEFAULT 1,
    [ItemBarcode] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[Altratv_item_of_prodact] (
    [Barcod_Altrat] nvarchar(255) NULL,
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [P_Barcod] nvarchar(255) NULL,
    [Quntity] float NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[AuthorityToUseTheProgram] (
    [ActivationCode] nvarchar(255) NULL,
    [LastWorktDateCode] nvarchar(255) NULL,
    [Point_Number] int NULL DEFAULT 0,
    [RemittanceCode] nvarchar(255) NULL,
    [StartDateCode] nvarchar(255) NULL
);
GO
-- In the order of its insert: frm_BankBranch reads the bank to the fax as columns 1 to 6.
CREATE TABLE [dbo].[BankBranches] (
    [Bank_Branch_ID] int NULL DEFAULT 0,
    [Bank_No] int NULL DEFAULT 0,
    [Bank_Branch_AName] nvarchar(255) NULL,
    [Bank_Branch_EName] nvarchar(255) NULL,
    [Bank_Branch_Address] nvarchar(255) NULL,
    [Bank_Branch_Tel] nvarchar(255) NULL,
    [Bank_Branch_Fax] nvarchar(255) NULL,
    [BankAcc] nvarchar(255) NULL
);
GO
-- In the order of its insert: the bank screens read Bank_ID, Bank_AName, Bank_EName as columns 0 to 2.
CREATE TABLE [dbo].[Banks] (
    [Bank_ID] int NULL DEFAULT 0,
    [Bank_AName] nvarchar(255) NULL,
    [Bank_EName] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[BeginCash] (
    [CashValue] float NULL DEFAULT 0,
    [OnDate] datetime NULL,
    [POSNo] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[BranchesCS] (
    [ID] int NULL DEFAULT 0,
    [BranchName] nvarchar(255) NULL,
    [CS] nvarchar(max) NULL
);
GO
CREATE TABLE [dbo].[Branchs] (
    [AdmainPoint] int NULL DEFAULT 0,
    [AlterNativePoint] int NULL DEFAULT 0,
    [BranchNameAr] nvarchar(255) NULL,
    [BranchNameEn] nvarchar(255) NULL,
    [BranchNo] int NULL DEFAULT 0,
    [BranchNote] nvarchar(255) NULL,
    [BranchType] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [CompNote] nvarchar(255) NULL,
    [DBName] nvarchar(255) NULL,
    [IPAdress] nvarchar(255) NULL,
    [IsConnected] bit NULL DEFAULT 0,
    [LocalBranch] int NULL DEFAULT 0,
    [Pass] nvarchar(255) NULL,
    [PurchasesStore] int NULL DEFAULT 0,
    [SalesStore] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[CarDetails] (
    [Barcod] nvarchar(255) NULL,
    [BarcodName] nvarchar(255) NULL,
    [CarNo] nvarchar(255) NULL,
    [CarTypeNo] int NULL DEFAULT 0,
    [Note] nvarchar(255) NULL,
    [Price] float NULL DEFAULT 0,
    [Qty] float NULL DEFAULT 0,
    [Total] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[CardsSettings] (
    [AccountID] nvarchar(255) NULL,
    [SecretKey] nvarchar(255) NULL,
    [mode] nvarchar(50) NULL,
    [BankID] int NULL DEFAULT 0,
    [ZipCode] int NULL DEFAULT 0,
    [TamplateForm] int NULL DEFAULT 0,
    [FtpURL] nvarchar(255) NULL,
    [FtpUserName] nvarchar(255) NULL,
    [FtpPwd] nvarchar(255) NULL,
    [Comp_ID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [PathTransfer] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[CardsTransaction] (
    [ID] int NULL DEFAULT 0,
    [response] int NULL DEFAULT 0,
    [responsetext] nvarchar(255) NULL,
    [authcode] int NULL DEFAULT 0,
    [transactionid] bigint NULL DEFAULT 0,
    [avsresponse] nvarchar(255) NULL,
    [cvvresponse] nvarchar(255) NULL,
    [orderid] int NULL DEFAULT 0,
    [type] nvarchar(50) NULL,
    [response_code] int NULL DEFAULT 0,
    [Register] int NULL DEFAULT 0,
    [MerchantID] nvarchar(255) NULL,
    [TerminalID] nvarchar(255) NULL,
    [Account] nvarchar(255) NULL,
    [CardType] int NULL DEFAULT 0,
    [TranDatSource] nvarchar(255) NULL,
    [CardHolder] nvarchar(255) NULL,
    [ApprovalCode] int NULL DEFAULT 0,
    [AppLabel] nvarchar(255) NULL,
    [EntryMethod] nvarchar(255) NULL,
    [TotalAmount] decimal(18,3) NULL DEFAULT 0,
    [AuthMode] nvarchar(255) NULL,
    [AID] nvarchar(255) NULL,
    [TVR] nvarchar(255) NULL,
    [IAD] nvarchar(255) NULL,
    [TSI] int NULL DEFAULT 0,
    [ARC] int NULL DEFAULT 0,
    [Signature] nvarchar(max) NULL,
    [Zip] int NULL DEFAULT 0,
    [cvv] int NULL DEFAULT 0,
    [BillingAdress] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[CarHearder] (
    [CarColor] nvarchar(255) NULL,
    [CarNo] nvarchar(255) NULL,
    [CarProgressOfEngine] nvarchar(255) NULL,
    [CarType] int NULL DEFAULT 0,
    [CarYear] int NULL DEFAULT 0,
    [Cust] int NULL DEFAULT 0,
    [Note] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[CashDrawe_Action] (
    [Action_Time] datetime NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [User_ID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Combo] (
    [Combo_Id] int NULL DEFAULT 0,
    [Combo_ImageURL] nvarchar(255) NULL,
    [Combo_Item_ID] int NULL DEFAULT 0,
    [Combo_Name_A] nvarchar(255) NULL,
    [Combo_Name_E] nvarchar(255) NULL,
    [Combo_Period_H_Frome] datetime NULL,
    [Combo_Period_H_To] datetime NULL,
    [Combo_Period_M_Frome] datetime NULL,
    [Combo_Period_M_To] datetime NULL,
    [Effective] bit NULL DEFAULT 0,
    [isFamilyCombo] bit NULL DEFAULT 0,
    [Show_Combo] bit NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Combo_Items] (
    [Combo_ID] int NULL DEFAULT 0,
    [Combo_Item_ID] int NULL DEFAULT 0,
    [Qty] float NULL DEFAULT 0,
    [RowIndex] int NULL DEFAULT 0
);
GO
-- In the order of CompanyData's insert, Comp_Logos at 17: the screens read Comp_UnderTax as column 10, frm_Company skips 17 and reads the maintenance date and notes as 18 to 20.
CREATE TABLE [dbo].[Company_Informations] (
    [Comp_ID] int NULL DEFAULT 0,
    [Comp_AName] nvarchar(255) NULL,
    [Comp_EName] nvarchar(255) NULL,
    [Comp_ShortName] nvarchar(255) NULL,
    [Comp_Address] nvarchar(255) NULL,
    [Comp_Phone] nvarchar(255) NULL,
    [Comp_Fax] nvarchar(255) NULL,
    [Comp_Website] nvarchar(255) NULL,
    [Comp_Email] nvarchar(255) NULL,
    [Comp_Logo] varbinary(max) NULL,
    [Comp_UnderTax] bit NULL DEFAULT 0,
    [Tax_Number] nvarchar(255) NULL,
    [Tax_Date] datetime NULL,
    [Start_WorkDate] datetime NULL,
    [Report_Header] nvarchar(255) NULL,
    [Report_Footer] nvarchar(255) NULL,
    [Service_Percent] float NULL DEFAULT 0,
    [Comp_Logos] varbinary(max) NULL,
    [ExpirationMaintenanceDate] datetime NULL,
    [CompanyNote] nvarchar(255) NULL,
    [BranchNote] nvarchar(255) NULL,
    [IncomeSourceSequence] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 1,
    [BranchID] int NULL DEFAULT 1,
    [SecretKey] nvarchar(255) NULL
);
GO
-- In the order of CompanyAccData's insert: Frm_CompanyAcc reads the names as columns 1 and 2.
CREATE TABLE [dbo].[CompanyAcc] (
    [CompanyID] int NULL DEFAULT 0,
    [CompanyNameAr] nvarchar(255) NULL,
    [CompanyNameEn] nvarchar(255) NULL,
    [PerCompany] float NULL DEFAULT 0,
    [PerMyCompany] float NULL DEFAULT 0,
    [Phone] nvarchar(255) NULL,
    [Address] nvarchar(255) NULL,
    [POX] nvarchar(255) NULL,
    [Note] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Country] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Country_Ename] nvarchar(255) NULL,
    [Country_ID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Credit_Authorize] (
    [ApiLoginID] nvarchar(255) NULL,
    [CommissionValue] decimal(18,3) NULL DEFAULT 0,
    [DeducationCommission] smallint NULL DEFAULT 0,
    [IsActive] bit NULL DEFAULT 0,
    [PaymentID] smallint NULL DEFAULT 0,
    [Process_ID] smallint NULL DEFAULT 0,
    [TransactionKey] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[CurrencySetting] (
    [Arabic1199CurrencyName] nvarchar(255) NULL,
    [Arabic1199CurrencyPartName] nvarchar(255) NULL,
    [Arabic1CurrencyName] nvarchar(255) NULL,
    [Arabic1CurrencyPartName] nvarchar(255) NULL,
    [Arabic2CurrencyName] nvarchar(255) NULL,
    [Arabic2CurrencyPartName] nvarchar(255) NULL,
    [Arabic310CurrencyName] nvarchar(255) NULL,
    [Arabic310CurrencyPartName] nvarchar(255) NULL,
    [CurrencyCode] nvarchar(255) NULL,
    [CurrencyID] int NULL DEFAULT 0,
    [EnglishCurrencyName] nvarchar(255) NULL,
    [EnglishCurrencyPartName] nvarchar(255) NULL,
    [EnglishPluralCurrencyName] nvarchar(255) NULL,
    [EnglishPluralCurrencyPartName] nvarchar(255) NULL,
    [IsCurrencyNameFeminine] bit NULL DEFAULT 0,
    [IsCurrencyPartNameFeminine] bit NULL DEFAULT 0,
    [PartPrecision] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[Cust_Gift] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Create_Date] datetime NULL,
    [Cust_giftValue] decimal(18,3) NULL DEFAULT 0,
    [Cust_No] int NULL DEFAULT 0,
    [Cust_TotalInv] decimal(18,3) NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[CustomerCars] (
    [CarImage] varbinary(max) NULL,
    [CarOdometer] nvarchar(255) NULL,
    [CreateDate] datetime NULL,
    [Cust_CarNumber] nvarchar(50) NULL,
    [Cust_ID] int NULL DEFAULT 0,
    [Note] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[CustomerInfo] (
    [branch_id] nvarchar(255) NULL,
    [Comp_AName] nvarchar(255) NULL,
    [Comp_EName] nvarchar(255) NULL,
    [Comp_Phone] nvarchar(255) NULL,
    [ID] int NULL DEFAULT 0,
    [Outlet_ID] nvarchar(255) NULL,
    [Start_WorkDate] datetime NULL,
    [Tax_Date] datetime NULL,
    [ExpirationMaintenanceDate] datetime NULL,
    [Comp_Address] nvarchar(255) NULL,
    [Comp_Email] nvarchar(255) NULL,
    [Comp_UnderTax] bit NULL DEFAULT 0,
    [StartDateCode] nvarchar(255) NULL,
    [LastWorktDateCode] nvarchar(255) NULL,
    [ActivationCode] nvarchar(255) NULL,
    [RemittanceCode] nvarchar(255) NULL,
    [Tax_Number] nvarchar(255) NULL,
    [trans_date] datetime NULL,
    [receipt_number] int NULL DEFAULT 0,
    [cnt] int NULL DEFAULT 0,
    [ClientVersion] nvarchar(50) NULL
);
GO
-- In the order of its insert: the customer screens read Cust_ID and Cust_Name as columns 0 and 3 of SELECT *.
CREATE TABLE [dbo].[Customers] (
    [Cust_ID] int NULL DEFAULT 0,
    [Cust_Grp_No] int NULL DEFAULT 0,
    [Cust_SSN] nvarchar(255) NULL,
    [Cust_Name] nvarchar(255) NULL,
    [Cust_Phone] nvarchar(255) NULL,
    [Cust_Fax] nvarchar(255) NULL,
    [Cust_Address] nvarchar(255) NULL,
    [Cust_Email] nvarchar(255) NULL,
    [Notes] nvarchar(255) NULL,
    [Contact_Person] nvarchar(255) NULL,
    [Contact_SSN] nvarchar(255) NULL,
    [Contact_Mobile] nvarchar(255) NULL,
    [Contact_Email] nvarchar(255) NULL,
    [Cust_Max] nvarchar(255) NULL,
    [Cust_Status_No] int NULL DEFAULT 0,
    [Discount] float NULL DEFAULT 0,
    [Cust_Pay_Type] int NULL DEFAULT 0,
    [NeedStamp] nvarchar(255) NULL,
    [TaxType] int NULL DEFAULT 0,
    [PriceType] int NULL DEFAULT 0,
    [Client_Identifier_ID] int NULL DEFAULT 0,
    [Register_Date] datetime NULL,
    [PointsCard] nvarchar(255) NULL,
    [StartDate] datetime NULL,
    [EndDate] datetime NULL,
    [Phone2] nvarchar(255) NULL,
    [CityID] int NULL DEFAULT 0,
    [RegionID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [ExpirationCard] nvarchar(255) NULL,
    [CVV2] nvarchar(255) NULL,
    [country_ID] int NULL DEFAULT 0,
    [ZIP_ID] int NULL DEFAULT 0,
    [ApiVendor_id] int NULL DEFAULT 0,
    [BranchIDCallCenter] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Password] nvarchar(255) NULL,
    [CustLang] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Customers_Tree] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Node_ID] nvarchar(50) NULL
);
GO
CREATE TABLE [dbo].[CustomerService] (
    [BranchId] nvarchar(255) NULL,
    [MaintanceCost] float NULL DEFAULT 0,
    [MaintanceState] nvarchar(255) NULL,
    [OutLetId] nvarchar(255) NULL,
    [WithMaintance] bit NULL DEFAULT 0,
    [Id] int NULL DEFAULT 0,
    [ServiceDate] datetime NULL,
    [Notes] nvarchar(max) NULL,
    [Duration] decimal(18,3) NULL DEFAULT 0,
    [AnnulMaintence] decimal(18,3) NULL DEFAULT 0,
    [MaintStartDate] datetime NULL,
    [MaitanceEndDate] datetime NULL
);
GO
-- In the order of its insert in 006: the group screens read the name, status, discount and English name as columns 1 to 4.
CREATE TABLE [dbo].[CustomersGroups] (
    [Cust_Group_ID] int NULL DEFAULT 0,
    [Cust_Group_Name] nvarchar(255) NULL,
    [Cust_Group_Status] int NULL DEFAULT 0,
    [Cust_Group_Discount] float NULL DEFAULT 0,
    [Cust_Group_NameEng] nvarchar(255) NULL,
    [IsSyriaCust] bit NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [ApiVendor_id] int NULL DEFAULT 0,
    [BranchIDCallCenter] nvarchar(255) NULL,
    [CityID] int NULL DEFAULT 0,
    [Client_Identifier_ID] int NULL DEFAULT 0,
    [Contact_Email] nvarchar(255) NULL,
    [Contact_Mobile] nvarchar(255) NULL,
    [Contact_Person] nvarchar(255) NULL,
    [Contact_SSN] nvarchar(255) NULL,
    [country_ID] int NULL DEFAULT 0,
    [Cust_Address] nvarchar(255) NULL,
    [Cust_Email] nvarchar(255) NULL,
    [Cust_Fax] nvarchar(255) NULL,
    [Cust_Grp_No] int NULL DEFAULT 0,
    [Cust_ID] int NULL DEFAULT 0,
    [Cust_Max] nvarchar(255) NULL,
    [Cust_Name] nvarchar(255) NULL,
    [Cust_Pay_Type] int NULL DEFAULT 0,
    [Cust_Phone] nvarchar(255) NULL,
    [Cust_SSN] nvarchar(255) NULL,
    [Cust_Status_No] int NULL DEFAULT 0,
    [CVV2] nvarchar(255) NULL,
    [Discount] float NULL DEFAULT 0,
    [EndDate] datetime NULL,
    [ExpirationCard] nvarchar(255) NULL,
    [NeedStamp] nvarchar(255) NULL,
    [Notes] nvarchar(255) NULL,
    [Phone2] nvarchar(255) NULL,
    [PointsCard] nvarchar(255) NULL,
    [PriceType] int NULL DEFAULT 0,
    [RegionID] int NULL DEFAULT 0,
    [Register_Date] datetime NULL,
    [StartDate] datetime NULL,
    [TaxType] int NULL DEFAULT 0,
    [ZIP_ID] int NULL DEFAULT 0
);
GO
-- In the order of its insert: FillCustomerGroupStatusCombos takes the key from column 0 and the text
-- from 1, or from 2 (the English name) in the English interface.
CREATE TABLE [dbo].[CustomersGroups_Status] (
    [CustGrp_Status_ID] int NULL DEFAULT 0,
    [CustGrp_Status_Desc] nvarchar(255) NULL,
    [CustGrp_Status_EDesc] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
-- frm_CustomerTree_Settinges reads Up_Tolevel, Level1 to Level5, All_level, G_St and P_St as columns 5 to 13 (in its update's order).
CREATE TABLE [dbo].[CustTree_Settinge] (
    [Cust_ID] int NULL DEFAULT 0,
    [Level] int NULL DEFAULT 0,
    [Main_ID] int NULL DEFAULT 0,
    [NodeID] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 0,
    [Up_Tolevel] int NULL DEFAULT 0,
    [Level1] float NULL DEFAULT 0,
    [Level2] float NULL DEFAULT 0,
    [Level3] float NULL DEFAULT 0,
    [Level4] float NULL DEFAULT 0,
    [Level5] float NULL DEFAULT 0,
    [All_level] float NULL DEFAULT 0,
    [G_St] int NULL DEFAULT 0,
    [P_St] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[D_Table] (
    [Hold_Status] int NULL DEFAULT 0,
    [Hold_Number] int NULL DEFAULT 0,
    [SortedNo] int NULL DEFAULT 0,
    [IsOrder] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 1,
    [CompID] int NULL DEFAULT 1
);
GO
CREATE TABLE [dbo].[DailyWork] (
    [Breack_In] nvarchar(255) NULL,
    [Break_Out] nvarchar(255) NULL,
    [Check_In] nvarchar(255) NULL,
    [Check_Out] nvarchar(255) NULL,
    [User_ID] int NULL DEFAULT 0,
    [User_Name] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[DispatchAvailable] (
    [DriverDate] datetime NULL,
    [DriverName] nvarchar(255) NULL,
    [ID] int NULL DEFAULT 0,
    [NO] int NULL DEFAULT 0,
    [Status] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[DriverDispatch] (
    [BranchID] int NULL DEFAULT 1,
    [Cashier_No] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 1,
    [CustID] int NULL DEFAULT 0,
    [CustName] nvarchar(255) NULL,
    [D_Address] nvarchar(255) NULL,
    [D_Date] datetime NULL,
    [D_OutTime] datetime NULL,
    [D_PhoneNo] nvarchar(255) NULL,
    [D_Time] datetime NULL,
    [DriverID] int NULL DEFAULT 0,
    [DriverName] nvarchar(255) NULL,
    [ID] int NULL DEFAULT 0,
    [NetTotal] float NULL DEFAULT 0,
    [OrderNo] nvarchar(255) NULL,
    [point_No] int NULL DEFAULT 0,
    [Status] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[ELTS_Calls_Cacher] (
    [Call_Date] datetime NULL,
    [Call_Time] datetime NULL,
    [Caller_Number] nvarchar(255) NULL,
    [IS_Answered] int NULL DEFAULT 0,
    [To_EXT] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[Expenses] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Exp_Date] datetime NULL,
    [Exp_ID] int NULL DEFAULT 0,
    [Exp_Notes] nvarchar(255) NULL,
    [Exp_Type_No] int NULL DEFAULT 0,
    [Exp_Value] float NULL DEFAULT 0,
    [Point_Deducte] bit NULL DEFAULT 0,
    [Point_ID] int NULL DEFAULT 0,
    [UserNo] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Expenses_Types] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [ExpType_Activate] bit NULL DEFAULT 0,
    [ExpType_ADesc] nvarchar(255) NULL,
    [ExpType_EDesc] nvarchar(255) NULL,
    [ExpType_ID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Flavors] (
    [F_ID] int NULL DEFAULT 0,
    [P_ID] nvarchar(255) NULL,
    [F_Layer] int NULL DEFAULT 0,
    [F_ADesc] nvarchar(255) NULL,
    [F_EDesc] nvarchar(255) NULL,
    [F_Cost] float NULL DEFAULT 0,
    [F_IsActive] bit NULL DEFAULT 0,
    [F_IsVisible] bit NULL DEFAULT 0,
    [F_ImagePath] nvarchar(255) NULL,
    [F_Min_Qnty] int NULL DEFAULT 0,
    [F_Max_Qnty] int NULL DEFAULT 0,
    [F_Current_Qnty] int NULL DEFAULT 0,
    [F_Points] int NULL DEFAULT 0,
    [F_Price] float NULL DEFAULT 0,
    [F_ISAnotherItem] bit NULL DEFAULT 0,
    [F_Barcode] nvarchar(255) NULL,
    [ShowInPurchases] int NULL DEFAULT 0,
    [F_TaxPer] float NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [RequiredFlavor] int NULL DEFAULT 0,
    [MaximumFlavor] int NULL DEFAULT 0,
    [ExtraLevel] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[FTP] (
    [FTPAddress] nvarchar(255) NULL,
    [FTPPWD] nvarchar(255) NULL,
    [FTPTime] datetime NULL,
    [FTPUserName] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[Gift_Voucher] (
    [BranchID] int NULL DEFAULT 1,
    [Cashier_Name] nvarchar(255) NULL,
    [cheque_No] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 1,
    [Create_Date] datetime NULL,
    [CurrentValue] float NULL DEFAULT 0,
    [Customer_No] int NULL DEFAULT 0,
    [Gift_Barcode] nvarchar(255) NULL,
    [Gift_ID] int NULL DEFAULT 0,
    [Gift_Value] float NULL DEFAULT 0,
    [Owner] nvarchar(255) NULL,
    [Payment_Type_No] int NULL DEFAULT 0,
    [Phone_No] nvarchar(255) NULL,
    [PosNo] int NULL DEFAULT 0,
    [Scan_Path] nvarchar(255) NULL,
    [TaxFree_No] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[GroupBilliards_Table] (
    [GroupBarcode] nvarchar(255) NULL,
    [GroupID] int NULL DEFAULT 0,
    [GroupName] nvarchar(255) NULL,
    [R_ImageTable] nvarchar(255) NULL,
    [R_RoomID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Hold_Table] (
    [BranchID] int NULL DEFAULT 0,
    [BranchNo] int NULL DEFAULT 0,
    [btnPrintProfoma] int NULL DEFAULT 0,
    [CasheerNo] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Cust_CarNumber] nvarchar(50) NULL,
    [CustomerID] int NULL DEFAULT 0,
    [Hold_Number] int NULL DEFAULT 0,
    [Hold_Status] bit NULL DEFAULT 0,
    [HoldTime] datetime NULL,
    [PointNo] int NULL DEFAULT 0,
    [SortedNo] int NULL DEFAULT 0,
    [IsExclude] bit NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[InvoiceToTarnsAction] (
    [DateTrans] datetime NULL,
    [MaxInvoiceno] int NULL DEFAULT 0,
    [MaxReturnInvoiceno] int NULL DEFAULT 0,
    [UserID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Language] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Desc] nvarchar(50) NULL,
    [ID] int NULL DEFAULT 0,
    [InterfaceLanguage] int NULL DEFAULT 0,
    [UserID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Log] (
    [Hold] nvarchar(255) NULL,
    [UserAction] nvarchar(255) NULL,
    [Barcode] nvarchar(255) NULL,
    [ADesc] nvarchar(255) NULL,
    [DateAction] datetime NULL,
    [OldQty] float NULL DEFAULT 0,
    [NewQty] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[MainCategories] (
    [Cat_ID] int NULL DEFAULT 0,
    [Cat_ADesc] nvarchar(255) NULL,
    [Cat_EDesc] nvarchar(255) NULL,
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [lastcost] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Maintanace] (
    [MaintanaceID] int NULL DEFAULT 0,
    [MaintanaceState] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[MaintenceCost] (
    [BranchId] nvarchar(255) NULL,
    [ID] int NULL DEFAULT 0,
    [OutLetId] nvarchar(255) NULL,
    [RecievedAmount] decimal(18,3) NULL DEFAULT 0,
    [DateRecievedAmount] datetime NULL,
    [Notes] nvarchar(max) NULL
);
GO
CREATE TABLE [dbo].[MasterInvoice] (
    [Branch_No] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 1,
    [BranchNo] int NULL DEFAULT 1,
    [BrnchID] int NULL DEFAULT 0,
    [Bypass] bit NULL DEFAULT 0,
    [Capten_No] int NULL DEFAULT 0,
    [CardType] tinyint NULL DEFAULT 0,
    [CarOdometer] float NULL DEFAULT 0,
    [Cashier_No] int NULL DEFAULT 0,
    [Cheque_No] nvarchar(50) NULL,
    [Company_No] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Cust_CarNumber] nvarchar(15) NULL,
    [Customer_No] int NULL DEFAULT 0,
    [Delivery_Man_No] int NULL DEFAULT 0,
    [Delivery_Status_No] int NULL DEFAULT 0,
    [Gift_Card_No] nvarchar(50) NULL,
    [Invoice_No] int NULL DEFAULT 0,
    [Invoice_Status_No] int NULL DEFAULT 0,
    [Order_Type_No] int NULL DEFAULT 0,
    [Paid_Value] float NULL DEFAULT 0,
    [payment_type_No] int NULL DEFAULT 0,
    [Payment_Value] float NULL DEFAULT 0,
    [point_No] int NULL DEFAULT 0,
    [PointValue] decimal(18,3) NULL DEFAULT 0,
    [Print_copy] int NULL DEFAULT 0,
    [QR_Code] varbinary(max) NULL,
    [ReservationTable_ID] nvarchar(50) NULL,
    [ReturnToOrderScreen1] bit NULL DEFAULT 1,
    [ReturnToOrderScreen2] bit NULL DEFAULT 1,
    [ReturnToOrderScreen3] bit NULL DEFAULT 1,
    [ReturnToOrderScreen4] bit NULL DEFAULT 1,
    [ReturnToOrderScreen5] bit NULL DEFAULT 1,
    [ReturnToOrderScreen6] bit NULL DEFAULT 1,
    [Sell_Date] date NULL,
    [Sell_Time] datetime NULL,
    [Store_No] int NULL DEFAULT 0,
    [Tax_free_Card_No] nvarchar(50) NULL,
    [TransctionnID] int NULL DEFAULT 0,
    [VisitorNo] int NULL DEFAULT 0,
    [waterID] int NULL DEFAULT 0,
    [Year] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[MasterInvoiceIntegration] (
    [Amount] decimal(18,3) NULL DEFAULT 0,
    [ARC] nvarchar(255) NULL,
    [Balance] decimal(18,3) NULL DEFAULT 0,
    [BatchNum] decimal(18,3) NULL DEFAULT 0,
    [Branch_No] int NULL DEFAULT 0,
    [CardType] nvarchar(255) NULL,
    [ClientName] nvarchar(255) NULL,
    [EntryType] nvarchar(255) NULL,
    [ExpirationDate] datetime NULL,
    [Fee] decimal(18,3) NULL DEFAULT 0,
    [ID] int NULL DEFAULT 0,
    [Inv_NoIntegration] nvarchar(255) NULL,
    [Invoice_No] int NULL DEFAULT 0,
    [message] nvarchar(255) NULL,
    [PaymentType] nvarchar(255) NULL,
    [Pos] int NULL DEFAULT 0,
    [Reference_Id] nvarchar(255) NULL,
    [ResponseCode] nvarchar(255) NULL,
    [Signature] nvarchar(255) NULL,
    [TaxAmount] decimal(18,3) NULL DEFAULT 0,
    [TipAmount] decimal(18,3) NULL DEFAULT 0,
    [TotalAmount] decimal(18,3) NULL DEFAULT 0,
    [TransactionType] nvarchar(255) NULL,
    [TransDateTime] datetime NULL,
    [TSI] nvarchar(255) NULL,
    [TVR] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[MasterInvoiceTemp] (
    [Branch_No] int NULL DEFAULT 0,
    [Capten_No] int NULL DEFAULT 0,
    [CardType] nvarchar(255) NULL,
    [CarOdometer] float NULL DEFAULT 0,
    [Cashier_No] int NULL DEFAULT 0,
    [Cheque_No] nvarchar(255) NULL,
    [Company_No] int NULL DEFAULT 0,
    [Cust_CarNumber] nvarchar(50) NULL,
    [Customer_No] int NULL DEFAULT 0,
    [Delivery_Man_No] int NULL DEFAULT 0,
    [Delivery_Status_No] int NULL DEFAULT 0,
    [Gift_Card_No] nvarchar(255) NULL,
    [Invoice_No] int NULL DEFAULT 0,
    [Invoice_Status_No] int NULL DEFAULT 0,
    [Order_Type_No] int NULL DEFAULT 0,
    [Paid_Value] float NULL DEFAULT 0,
    [payment_type_No] int NULL DEFAULT 0,
    [Payment_Value] float NULL DEFAULT 0,
    [point_No] int NULL DEFAULT 0,
    [PointValue] float NULL DEFAULT 0,
    [Print_copy] int NULL DEFAULT 0,
    [ReservationTable_ID] int NULL DEFAULT 0,
    [Sell_Date] date NULL,
    [Sell_Time] datetime NULL,
    [Store_No] int NULL DEFAULT 0,
    [Tax_free_Card_No] nvarchar(255) NULL,
    [waterID] int NULL DEFAULT 0,
    [Year] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[MasterPurchase] (
    [Branch_No] int NULL DEFAULT 0,
    [Cashier_No] int NULL DEFAULT 0,
    [Change_Value] float NULL DEFAULT 0,
    [Cheque_No] nvarchar(50) NULL,
    [Company_No] int NULL DEFAULT 0,
    [DayCount] int NULL DEFAULT 0,
    [Gift_Card_No] nvarchar(50) NULL,
    [InvoiceWithTax] bit NULL DEFAULT 0,
    [Note] nvarchar(max) NULL,
    [Order_Type_No] int NULL DEFAULT 0,
    [Paid_Value] float NULL DEFAULT 0,
    [point_No] int NULL DEFAULT 0,
    [Print_copy] int NULL DEFAULT 0,
    [Purchase_No] int NULL DEFAULT 0,
    [Purchase_Status_No] int NULL DEFAULT 0,
    [Purchase_type_No] int NULL DEFAULT 0,
    [PurchaseTypeID] int NULL DEFAULT 0,
    [ReceivedStore] int NULL DEFAULT 0,
    [Sell_Date] date NULL,
    [Sell_Time] datetime NULL,
    [Store_No] int NULL DEFAULT 0,
    [Supplier_No] int NULL DEFAULT 0,
    [SupplierInvoiceNumber] nvarchar(50) NULL,
    [Tax_free_Card_No] nvarchar(50) NULL,
    [Year] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[MasterReturnsProduct] (
    [Branch_No] int NULL DEFAULT 0,
    [CardType] tinyint NULL DEFAULT 0,
    [Cashier_No] int NULL DEFAULT 0,
    [Company_No] int NULL DEFAULT 0,
    [CustomerNo] int NULL DEFAULT 0,
    [Master_No] int NULL DEFAULT 0,
    [PayType] tinyint NULL DEFAULT 0,
    [point_No] int NULL DEFAULT 0,
    [pointvalue] int NULL DEFAULT 0,
    [QR_Code] varbinary(max) NULL,
    [ReferanceInvoiceNo] int NULL DEFAULT 0,
    [Return_Date] date NULL,
    [Return_Time] datetime NULL,
    [Store_No] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[MasterStaffMeals] (
    [Branch_No] int NULL DEFAULT 0,
    [Cashier_No] int NULL DEFAULT 0,
    [Company_No] int NULL DEFAULT 0,
    [Master_No] int NULL DEFAULT 0,
    [point_No] nvarchar(255) NULL,
    [Print_copy] int NULL DEFAULT 0,
    [Sell_Date] datetime NULL,
    [Sell_Time] datetime NULL,
    [Store_No] int NULL DEFAULT 0,
    [UserID] int NULL DEFAULT 0,
    [Year] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[MasterWastedAndSample] (
    [Branch_No] int NULL DEFAULT 0,
    [Cashier_No] int NULL DEFAULT 0,
    [Company_No] int NULL DEFAULT 0,
    [Master_No] int NULL DEFAULT 0,
    [MasterWS_Type] int NULL DEFAULT 0,
    [point_No] int NULL DEFAULT 0,
    [Print_copy] int NULL DEFAULT 0,
    [Sell_Date] datetime NULL,
    [Sell_Time] datetime NULL,
    [Store_No] int NULL DEFAULT 0,
    [Year] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[MasterWS_Type] (
    [Desc_Arabic] nvarchar(255) NULL,
    [Desc_English] nvarchar(255) NULL,
    [MasterWS_ID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[MixPayment] (
    [Branch_No] int NULL DEFAULT 1,
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Inv_No] int NULL DEFAULT 0,
    [PayID] int NULL DEFAULT 0,
    [Payment_Type] int NULL DEFAULT 0,
    [Payment_Value] float NULL DEFAULT 0,
    [Point_No] int NULL DEFAULT 0,
    [AmericanExpress_value] float NULL DEFAULT 0,
    [DiscoverdCard] float NULL DEFAULT 0,
    [FoodStamp] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[MixPayments] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Inv_No] int NULL DEFAULT 0,
    [PayID] int NULL DEFAULT 0,
    [Cash_Value] float NULL DEFAULT 0,
    [Visa_Value] float NULL DEFAULT 0,
    [Master_Value] float NULL DEFAULT 0,
    [Cheque_Value] float NULL DEFAULT 0,
    [Credit_Value] float NULL DEFAULT 0,
    [Gift_Voucher_Value] float NULL DEFAULT 0,
    [AmericanExpress_value] float NULL DEFAULT 0,
    [DiscoverdCard] float NULL DEFAULT 0,
    [FoodStamp] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[MultiStoreQuantity] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [HeightCost] float NULL DEFAULT 0,
    [lastcost] float NULL DEFAULT 0,
    [LowerCost] float NULL DEFAULT 0,
    [P_Cost] float NULL DEFAULT 0,
    [P_Current_Qnty] float NULL DEFAULT 0,
    [ProductNo] nvarchar(255) NULL,
    [StoreNo] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Offer] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Effective] bit NULL DEFAULT 0,
    [Gift_On_Price] float NULL DEFAULT 0,
    [Gift_On_Qty] float NULL DEFAULT 0,
    [Method_of_inclusion_in_display_screen_sales] nvarchar(255) NULL,
    [Offer_Barcode] nvarchar(255) NULL,
    [Offer_Discount_Per] float NULL DEFAULT 0,
    [Offer_First_Printer] nvarchar(255) NULL,
    [Offer_Id] int NULL DEFAULT 0,
    [Offer_ImageURL] nvarchar(255) NULL,
    [Offer_Item_ID] int NULL DEFAULT 0,
    [Offer_Mode] nvarchar(255) NULL,
    [Offer_Name_A] nvarchar(255) NULL,
    [Offer_Name_E] nvarchar(255) NULL,
    [Offer_Period_H_Frome] datetime NULL,
    [Offer_Period_H_To] datetime NULL,
    [Offer_Period_M_Frome] datetime NULL,
    [Offer_Period_M_To] datetime NULL,
    [Offer_Secondary_Printer] nvarchar(255) NULL,
    [Show_Offer] bit NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Total_Offer_Price] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Offer_Condition_Items] (
    [AllowShowAllProducts] bit NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Condition_No] int NULL DEFAULT 0,
    [Offer_No] int NULL DEFAULT 0,
    [Offer_Qty_Mode] int NULL DEFAULT 0,
    [P_Barcode] nvarchar(255) NULL,
    [Price] float NULL DEFAULT 0,
    [Qty] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Offer_Conditions] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Condition_Descreption] nvarchar(255) NULL,
    [Condition_No] int NULL DEFAULT 0,
    [Condition_Order] int NULL DEFAULT 0,
    [Offer_No] int NULL DEFAULT 0,
    [required] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[OfferGift_Qty] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [CustomerChoose] bit NULL DEFAULT 0,
    [Gift_ID] int NULL DEFAULT 0,
    [Gift_ModePrice] int NULL DEFAULT 0,
    [Gift_On_Price] bit NULL DEFAULT 0,
    [Gift_On_Qty] bit NULL DEFAULT 0,
    [Offer_Discount_Per] float NULL DEFAULT 0,
    [Offer_No] int NULL DEFAULT 0,
    [P_Barcode] nvarchar(255) NULL,
    [P_Barcode_Gift] nvarchar(255) NULL,
    [Price_Gift] float NULL DEFAULT 0,
    [Qty_Gift] float NULL DEFAULT 0,
    [SameItem] bit NULL DEFAULT 0,
    [SameItemDiscount] nvarchar(255) NULL,
    [SeclecedItem] bit NULL DEFAULT 0,
    [Total_Offer_Price] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[OffersDetails] (
    [ActiveOfferPrice] bit NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [ChoseItems] bit NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [ItemNo] nvarchar(50) NULL,
    [OfferNo] int NULL DEFAULT 0,
    [OfferPrice] decimal(18,3) NULL DEFAULT 0,
    [OfferQty] decimal(18,3) NULL DEFAULT 0,
    [SrNo] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[OpenAndClosePoint] (
    [CloseDate] datetime NULL,
    [CloseTime] datetime NULL,
    [OpenDate] datetime NULL,
    [OpenTime] datetime NULL,
    [POSNo] nvarchar(255) NULL,
    [PosStatus] int NULL DEFAULT 0,
    [TodayDate] datetime NULL
);
GO
CREATE TABLE [dbo].[OrderType] (
    [ADesc] nvarchar(255) NULL,
    [EDesc] nvarchar(255) NULL,
    [No] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Payment_Vouchers] (
    [Bank_No] int NULL DEFAULT 0,
    [BankBrch_No] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [Check_Date] datetime NULL,
    [Check_No] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 0,
    [Deposite] bit NULL DEFAULT 0,
    [FirstUser] bit NULL DEFAULT 0,
    [Paid_To] int NULL DEFAULT 0,
    [Pymnt_Time] datetime NULL,
    [Pymnt_Vouch_Date] datetime NULL,
    [Pymnt_Vouch_ID] int NULL DEFAULT 0,
    [Pymnt_Vouch_Type] int NULL DEFAULT 0,
    [Pymnt_Vouch_Val] float NULL DEFAULT 0,
    [Statment] nvarchar(255) NULL,
    [UserName] int NULL DEFAULT 0,
    [Visibility] bit NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[PaymentProcessor] (
    [Process_ID] int NULL DEFAULT 0
);
GO
-- In the order of its insert: FillPaymentTypeCombos takes the key from column 0 and the name from 1.
CREATE TABLE [dbo].[PaymentsTypes] (
    [Pymnt_Type_ID] int NULL DEFAULT 0,
    [ADesc] nvarchar(255) NULL,
    [EDesc] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[PaymentTaxFree] (
    [CashID] int NULL DEFAULT 0,
    [CustomerID] int NULL DEFAULT 0,
    [CustomerName] nvarchar(255) NULL,
    [DateTime] datetime NULL,
    [img_Tax] varbinary(max) NULL,
    [Inv_No] int NULL DEFAULT 0,
    [Tax] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[PointCard] (
    [CountPoint] int NULL DEFAULT 0,
    [PointCardNo] nvarchar(255) NULL,
    [TotalOfPoint] decimal(18,3) NULL DEFAULT 0
);
GO
-- In the order of PointOfSalesData's insert: frm_points reads the names to the secret key as columns 1 to 10.
CREATE TABLE [dbo].[Points_Informations] (
    [Point_ID] nvarchar(255) NULL,
    [Point_AName] nvarchar(255) NULL,
    [Point_EName] nvarchar(255) NULL,
    [BranchNo] int NULL DEFAULT 0,
    [ComputerName] nvarchar(255) NULL,
    [InstanceName] nvarchar(255) NULL,
    [DataBaseName] nvarchar(255) NULL,
    [Password] nvarchar(255) NULL,
    [AnyDesk_Address] nvarchar(255) NULL,
    [ClientId] nvarchar(255) NULL,
    [SecretKey] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 0,
    [TeamViewer_Address] nvarchar(255) NULL,
    [Other_Address] nvarchar(255) NULL,
    [branch_id] nvarchar(255) NULL,
    [BranchID] int NULL DEFAULT 1,
    [CallCenter] nvarchar(255) NULL,
    [Company_ID] int NULL DEFAULT 1,
    [LastBackUp] nvarchar(255) NULL,
    [LastInv] date NULL,
    [Outlet_ID] nvarchar(255) NULL,
    [SearchItems] nvarchar(255) NULL,
    -- 1 shows the contracts menu on this point's main window (MainForm.GetPointInfo).
    [Contract] int NULL DEFAULT 1
);
GO
CREATE TABLE [dbo].[PreMasterInvoice] (
    [Branch_No] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 1,
    [Capten_No] int NULL DEFAULT 0,
    [Cashier_No] int NULL DEFAULT 0,
    [Cheque_No] nvarchar(255) NULL,
    [Company_No] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 1,
    [Customer_No] int NULL DEFAULT 0,
    [Delivery_Man_No] int NULL DEFAULT 0,
    [Delivery_Status_No] int NULL DEFAULT 0,
    [Gift_Card_No] nvarchar(255) NULL,
    [Invoice_No] int NULL DEFAULT 0,
    [Invoice_Status_No] int NULL DEFAULT 0,
    [Order_Type_No] int NULL DEFAULT 0,
    [Paid_Value] float NULL DEFAULT 0,
    [payment_type_No] int NULL DEFAULT 0,
    [Payment_Value] float NULL DEFAULT 0,
    [point_No] int NULL DEFAULT 0,
    [Print_copy] int NULL DEFAULT 0,
    [ReservationTable_ID] int NULL DEFAULT 0,
    [Sell_Date] datetime NULL,
    [Sell_Time] datetime NULL,
    [Store_No] int NULL DEFAULT 0,
    [Tax_free_Card_No] nvarchar(255) NULL,
    [Year] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[PriceType] (
    [Price_ID] int NULL DEFAULT 0,
    [PriceDecAr] nvarchar(255) NULL,
    [PriceDecEn] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[PrinterInformation] (
    [PrinterID] int NULL DEFAULT 0,
    [PrinterName] nvarchar(255) NULL
);
GO
-- In the table's own order, which ProductData's copy (INSERT INTO Products SELECT with no column list) names column by column.
CREATE TABLE [dbo].[Products] (
    [P_ID] nvarchar(50) NULL,
    [P_SubCat_No] int NULL DEFAULT 0,
    [P_Barcode] nvarchar(50) NULL,
    [p_SrlNo] nvarchar(255) NULL,
    [P_ADesc] nvarchar(255) NULL,
    [P_Unit_No] int NULL DEFAULT 0,
    [P_Cat_No] int NULL DEFAULT 0,
    [P_Store_No] int NULL DEFAULT 0,
    [P_Tax] int NULL DEFAULT 0,
    [P_Price1] float NULL DEFAULT 0,
    [P_Price2] float NULL DEFAULT 0,
    [P_Price3] float NULL DEFAULT 0,
    [P_Services] float NULL DEFAULT 0,
    [P_Discount] float NULL DEFAULT 0,
    [P_Current_Qnty] float NULL DEFAULT 0,
    [P_Min_Qnty] int NULL DEFAULT 0,
    [P_Max_Qnty] int NULL DEFAULT 0,
    [P_Notes] nvarchar(255) NULL,
    [P_Start_Qty] float NULL DEFAULT 0,
    [P_Cost] float NULL DEFAULT 0,
    [P_Points] int NULL DEFAULT 0,
    [P_Image] varbinary(max) NULL,
    [P_EDesc] nvarchar(255) NULL,
    [P_IsActive] bit NULL DEFAULT 0,
    [P_IsVisible] bit NULL DEFAULT 0,
    [P_ImagePath] nvarchar(255) NULL,
    [Product_Quantity] float NULL DEFAULT 0,
    [IsScale] bit NULL DEFAULT 0,
    [UpperDiscount] float NULL DEFAULT 0,
    [firstCost] float NULL DEFAULT 0,
    [lastcost] float NULL DEFAULT 0,
    [LowerCost] float NULL DEFAULT 0,
    [HeightCost] float NULL DEFAULT 0,
    [DisplayScreenImage] nvarchar(255) NULL,
    [SupplierNo] int NULL DEFAULT 0,
    [ValidPeriod] nvarchar(50) NULL,
    [QtyLessThanZero] bit NULL DEFAULT 0,
    [ManufacturingQty] float NULL DEFAULT 0,
    [Deducted_expense] bit NULL DEFAULT 0,
    [DateValidPeriod] datetime NULL,
    [EBT] bit NULL DEFAULT 0,
    [RequestID] bit NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[PurchaseSlaveTable] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Item_Barcode] nvarchar(50) NULL
);
GO
CREATE TABLE [dbo].[PurchaseType] (
    [PurchaseDescAr] nvarchar(255) NULL,
    [PurchaseDescEn] nvarchar(255) NULL,
    [TypeID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Receipt_Vouchers] (
    [Bank_No] int NULL DEFAULT 0,
    [BankBrch_No] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [CashierID] int NULL DEFAULT 0,
    [Check_Date] datetime NULL,
    [Check_No] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 0,
    [Deposite] bit NULL DEFAULT 0,
    [FirstUser] bit NULL DEFAULT 0,
    [InvoiceID] int NULL DEFAULT 0,
    [IsPremium] bit NULL DEFAULT 0,
    [PosNo] int NULL DEFAULT 0,
    [Receipt_From] int NULL DEFAULT 0,
    [Receipt_Voucher_Date] datetime NULL,
    [Receipt_Voucher_ID] int NULL DEFAULT 0,
    [Receipt_Voucher_Type] int NULL DEFAULT 0,
    [Receipt_Voucher_Val] float NULL DEFAULT 0,
    [Statment] nvarchar(255) NULL,
    [ToPoint] bit NULL DEFAULT 0,
    [UserNo] int NULL DEFAULT 0,
    [Visibility] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[ReceiptsCash] (
    [CashInBox] nvarchar(255) NULL,
    [DiffVal] float NULL DEFAULT 0,
    [ReceiptDate] datetime NULL,
    [ReceiptDescription] nvarchar(255) NULL,
    [ReceiptManager] nvarchar(255) NULL,
    [ReceiptNo] int NULL DEFAULT 0,
    [ReceiptPOSNo] int NULL DEFAULT 0,
    [ReceiptTime] datetime NULL,
    [ReceiptUserId] int NULL DEFAULT 0,
    [ReceiptValue] float NULL DEFAULT 0,
    [ReturnTotal] float NULL DEFAULT 0,
    [SalesTotal] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[RentalCustomer] (
    [BranchID] int NULL DEFAULT 1,
    [CompID] int NULL DEFAULT 1,
    [ID] int NULL DEFAULT 0,
    [No] int NULL DEFAULT 0,
    [P_Date] datetime NULL,
    [P_statuse] int NULL DEFAULT 0,
    [P_Total] float NULL DEFAULT 0,
    [P_type] int NULL DEFAULT 0,
    [P_value] float NULL DEFAULT 0
);
GO
-- In the order of SalesCardData's insert: frm_SalesCard reads the name, account and rate as columns 1 to 3.
CREATE TABLE [dbo].[SalesCards] (
    [CardId] nvarchar(255) NULL,
    [CardName] nvarchar(255) NULL,
    [CardAccount] nvarchar(255) NULL,
    [CardRate] nvarchar(255) NULL,
    [Barcod_Altrat] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[ScaleSettings] (
    [BranchID] int NULL DEFAULT 0,
    [ClassType] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [ConversionFactor] float NULL DEFAULT 0,
    [ExportPath] nvarchar(255) NULL,
    [HideFirstRow] bit NULL DEFAULT 0,
    [RunPath] nvarchar(255) NULL,
    [ScaleModel] int NULL DEFAULT 0,
    [ScaleName] nvarchar(255) NULL,
    [ScalePrice] bit NULL DEFAULT 0,
    [ScaleWeight] bit NULL DEFAULT 0
);
GO
-- frm_ScreensSettings fills its grid from columns 0 to 9 by ordinal (ScreenForm 4, ScreenActive 5, Position5 9).
CREATE TABLE [dbo].[Screens] (
    [ScreenNo] int NULL DEFAULT 0,
    [ScreenDesc] nvarchar(255) NULL,
    [ScreenX] nvarchar(255) NULL,
    [ScreenY] nvarchar(255) NULL,
    [ScreenForm] nvarchar(255) NULL,
    [ScreenActive] bit NULL DEFAULT 0,
    [MoveNext] nvarchar(255) NULL,
    [MovePrev] nvarchar(255) NULL,
    [DisplayOrderNo] int NULL DEFAULT 0,
    [Position5] nvarchar(255) NULL,
    [Point] int NULL DEFAULT 0
);
GO
-- The point of each screen, as frm_ScreensSettings saves it (Screens.Point); the order screens
-- that a point opens are read through it (ScreensSettingsDA.GetScreensActivation).
CREATE VIEW [dbo].[ScreenPoints]
AS
SELECT Point AS Point_id, ScreenNo AS Screen_id FROM Screens
GO
CREATE TABLE [dbo].[ScreensTransactions] (
    [Branch_id] int NULL DEFAULT 0,
    [Comp_id] int NULL DEFAULT 0,
    [Invoice_No] int NULL DEFAULT 0,
    [IsTable] bit NULL DEFAULT 0,
    [Notes] nvarchar(255) NULL,
    [OrderStatus] nvarchar(255) NULL,
    [Point_id] nvarchar(255) NULL,
    [Screen_No] int NULL DEFAULT 0,
    [ScreenNo] int NULL DEFAULT 0,
    [ScreenStatus] int NULL DEFAULT 0,
    [Table_No] nvarchar(255) NULL,
    [TableNo] int NULL DEFAULT 0,
    [trans_id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [TransactionDate] datetime NULL,
    [TransactionType] int NULL DEFAULT 0,
    [UpLoadScreen] bit NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[SecMasterPurchase] (
    [Branch_No] int NULL DEFAULT 0,
    [Cashier_No] int NULL DEFAULT 0,
    [Change_Value] float NULL DEFAULT 0,
    [Cheque_No] nvarchar(255) NULL,
    [Company_No] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 1,
    [Gift_Card_No] nvarchar(255) NULL,
    [InvoiceWithTax] bit NULL DEFAULT 0,
    [Note] nvarchar(255) NULL,
    [Order_Type_No] int NULL DEFAULT 0,
    [Paid_Value] float NULL DEFAULT 0,
    [point_No] int NULL DEFAULT 0,
    [Print_copy] int NULL DEFAULT 0,
    [Purchase_No] int NULL DEFAULT 0,
    [Purchase_Status_No] int NULL DEFAULT 0,
    [Purchase_type_No] int NULL DEFAULT 0,
    [PurchaseTypeID] int NULL DEFAULT 0,
    [Sell_Date] datetime NULL,
    [Sell_Time] datetime NULL,
    [Store_No] int NULL DEFAULT 0,
    [Supplier_No] int NULL DEFAULT 0,
    [SupplierInvoiceNumber] nvarchar(255) NULL,
    [Tax_free_Card_No] nvarchar(255) NULL,
    [Year] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[SecSlavePurchase] (
    [Discount_Per] float NULL DEFAULT 0,
    [IndexRow] int NULL DEFAULT 0,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [Products_Desc] nvarchar(255) NULL,
    [Purchase_No] int NULL DEFAULT 0,
    [Qty] float NULL DEFAULT 0,
    [Sell_Price] float NULL DEFAULT 0,
    [serial] nvarchar(255) NULL,
    [Service_Per] float NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[SelseMan] (
    [Commission] float NULL DEFAULT 0,
    [SelseManName] nvarchar(255) NULL,
    [SelseManNO] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Serial] (
    [ProdectID] nvarchar(50) NULL,
    [SerialNumberID] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[SerialMove] (
    [SerialNumberID] nvarchar(255) NULL,
    [Inv_No] int NULL DEFAULT 0,
    [Vou_No] int NULL DEFAULT 0,
    [Rinv_no] int NULL DEFAULT 0,
    [Prodact] nvarchar(255) NULL,
    [RVou_No] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[SettingAccount] (
    [BranchNo] int NULL DEFAULT 0,
    [Cards] int NULL DEFAULT 0,
    [CashAccount] int NULL DEFAULT 0,
    [CustomersAccount] int NULL DEFAULT 0,
    [Discount] int NULL DEFAULT 0,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [OutPurchase] int NULL DEFAULT 0,
    [PurchaseAccount] int NULL DEFAULT 0,
    [RPurchaseAccount] int NULL DEFAULT 0,
    [RSalesAccount] int NULL DEFAULT 0,
    [SalesAccount] int NULL DEFAULT 0,
    [Services] int NULL DEFAULT 0,
    [Suppliers] int NULL DEFAULT 0,
    [Tax0] int NULL DEFAULT 0,
    [Tax16] int NULL DEFAULT 0,
    [Tax4] int NULL DEFAULT 0,
    [Tax8] int NULL DEFAULT 0,
    [Vtinv] int NULL DEFAULT 0,
    [VtP] int NULL DEFAULT 0,
    [VtPay] int NULL DEFAULT 0,
    [VtRecipt] int NULL DEFAULT 0,
    [VtRinv] int NULL DEFAULT 0,
    [VtRP] int NULL DEFAULT 0
);
GO
-- Branch 1's accounts: the supplier card reads its Suppliers account (SupplierNewData.GetSuppAccSetting),
-- the accounting screen (AccountSetting) sets them.
INSERT INTO SettingAccount (BranchNo) VALUES (1);
GO
-- The accounts and voucher types that the accounting screen lists (AccountDataAccess.GetAllSettingAccount):
-- one of each type that it asks for. Voucher type 4 stays free: the cheque payment posting uses it
-- (ValroNex Transaction.TransVoucher, which posts a cash payment as type 3).
INSERT INTO Acc_AccountDetail (AccountDetailID, AccountDetailNameAr, AccountDetailNameEn, CompanyID, BranchID) VALUES
    (N'1101', N'الصندوق', N'Cash', 1, 1), (N'1102', N'البطاقات', N'Cards', 1, 1), (N'1201', N'العملاء', N'Customers', 1, 1),
    (N'2101', N'الموردون', N'Suppliers', 1, 1), (N'2201', N'الضريبة', N'Tax', 1, 1), (N'4101', N'المبيعات', N'Sales', 1, 1),
    (N'4102', N'مرتجع المبيعات', N'Sales returns', 1, 1), (N'4103', N'الخصم', N'Discount', 1, 1), (N'4104', N'الخدمات', N'Services', 1, 1),
    (N'5101', N'المشتريات', N'Purchases', 1, 1), (N'5102', N'مرتجع المشتريات', N'Purchase returns', 1, 1);
INSERT INTO Acc_Gen_SettingAccount (ID, accountNo, TypeAccount, CompanyID, BranchID) VALUES
    (1, N'1101', 3, 1, 1), (2, N'4101', 2, 1, 1), (3, N'5101', 17, 1, 1), (4, N'2201', 6, 1, 1), (5, N'4102', 7, 1, 1), (6, N'1201', 8, 1, 1),
    (7, N'2101', 9, 1, 1), (8, N'5102', 10, 1, 1), (9, N'4103', 14, 1, 1), (10, N'4104', 15, 1, 1), (11, N'1102', 16, 1, 1);
INSERT INTO Acc_VoutcherType (VoutcherTypeID, VoutcherTypeNameAr, VoutcherTypeNameEn, CompanyID, BranchID) VALUES
    (2, N'سند قبض', N'Receipt voucher', 1, 1), (3, N'سند صرف', N'Payment voucher', 1, 1), (5, N'فاتورة مبيعات', N'Sales invoice', 1, 1),
    (6, N'مردود مشتريات', N'Purchase return', 1, 1), (7, N'فاتورة مشتريات', N'Purchase invoice', 1, 1), (8, N'مردود مبيعات', N'Sales return', 1, 1);
INSERT INTO Acc_Gen_SettingVoucher (ID, VoucherNo, TypeVoucher, CompanyID, BranchID) VALUES
    (1, N'2', 2, 1, 1), (2, N'3', 3, 1, 1), (3, N'8', 4, 1, 1), (4, N'5', 5, 1, 1), (5, N'6', 6, 1, 1), (6, N'7', 7, 1, 1);
GO
CREATE TABLE [dbo].[SettingsProgram] (
    [PointNumber] int NULL DEFAULT 0,
    [ID] int NULL DEFAULT 0,
    [Description] nvarchar(255) NULL,
    [Status] nvarchar(255) NULL,
    [Password] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 1,
    [BranchID] int NULL DEFAULT 1
);
GO
CREATE TABLE [dbo].[SetUpScreenDetails] (
    [AccountId] nvarchar(255) NULL,
    [AuthCode] nvarchar(255) NULL,
    [AVS_Id] int NULL DEFAULT 0,
    [chk_ProcessDebit] bit NULL DEFAULT 0,
    [chk_RequireCVV2] bit NULL DEFAULT 0,
    [CommisionValue] decimal(18,3) NULL DEFAULT 0,
    [Factor1] nvarchar(255) NULL,
    [Factor2] nvarchar(255) NULL,
    [IsActive] bit NULL DEFAULT 0,
    [Merchant_No] nvarchar(255) NULL,
    [Mode] nvarchar(255) NULL,
    [Notes] nvarchar(255) NULL,
    [PaymentID] int NULL DEFAULT 0,
    [PortNo] nvarchar(255) NULL,
    [POSID] nvarchar(255) NULL,
    [PrimaryURL] nvarchar(255) NULL,
    [Process_ID] int NULL DEFAULT 0,
    [RoutingId] nvarchar(255) NULL,
    [RoutingNm] nvarchar(255) NULL,
    [SecondorayURL] nvarchar(255) NULL,
    [SecretKey] nvarchar(255) NULL,
    [SetUPID] int NULL DEFAULT 0,
    [SupportToken] bit NULL DEFAULT 0,
    [Terminal_No] nvarchar(255) NULL,
    [TimeOut] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[SlaveAltrativProduct] (
    [Barcod] nvarchar(255) NULL,
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Inv_No] int NULL DEFAULT 0,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [Products_Desc] nvarchar(255) NULL,
    [Qty] float NULL DEFAULT 0,
    [Sell_Price] float NULL DEFAULT 0,
    [serial] bit NULL DEFAULT 0,
    [Service_Per] float NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[SlaveDTable] (
    [BranchID] int NULL DEFAULT 0,
    [Cadress] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 0,
    [CustomerID] int NULL DEFAULT 0,
    [CustomerName] nvarchar(255) NULL,
    [Ddate] datetime NULL,
    [Dinssu] nvarchar(255) NULL,
    [Discount_Per] float NULL DEFAULT 0,
    [Dnote] nvarchar(255) NULL,
    [Dtime] datetime NULL,
    [IndexRow] int NULL DEFAULT 0,
    [isFamilyCombo] bit NULL DEFAULT 0,
    [IsLocalOrder] bit NULL DEFAULT 0,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [Item_ID] int NULL DEFAULT 0,
    [NumberOfPrint] int NULL DEFAULT 0,
    [OldHoldNumber] int NULL DEFAULT 0,
    [Phone1] nvarchar(255) NULL,
    [Phone2] nvarchar(255) NULL,
    [Price_Type] int NULL DEFAULT 0,
    [Ptoducts_Desc] nvarchar(255) NULL,
    [Qty] float NULL DEFAULT 0,
    [QtyInHold] float NULL DEFAULT 0,
    [Sell_Price] float NULL DEFAULT 0,
    [Sell_Time] datetime NULL,
    [serial] nvarchar(255) NULL,
    [Service_Per] float NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Table_No] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0,
    [WithService] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[SlaveInv] (
    [BranchNo] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Cust_CarNumber] nvarchar(50) NULL,
    [Discount_Per] float NULL DEFAULT 0,
    [IndexRow] int NULL DEFAULT 0,
    [Inv_No] int NULL DEFAULT 0,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [OfferPrice] decimal(18,3) NULL DEFAULT 0,
    [OfferQty] decimal(18,3) NULL DEFAULT 0,
    [POSNo] int NULL DEFAULT 0,
    [Ptoducts_Desc] nvarchar(255) NULL,
    [Qty] float NULL DEFAULT 0,
    [Sell_Price] float NULL DEFAULT 0,
    [serial] bit NULL DEFAULT 0,
    [Service_Per] float NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[SlaveInvTemp] (
    [BranchNo] int NULL DEFAULT 0,
    [Cust_CarNumber] nvarchar(50) NULL,
    [Discount_Per] float NULL DEFAULT 0,
    [IndexRow] int NULL DEFAULT 0,
    [Inv_No] int NULL DEFAULT 0,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [OfferPrice] float NULL DEFAULT 0,
    [OfferQty] float NULL DEFAULT 0,
    [POSNo] int NULL DEFAULT 0,
    [Ptoducts_Desc] nvarchar(255) NULL,
    [Qty] float NULL DEFAULT 0,
    [Sell_Price] float NULL DEFAULT 0,
    [serial] nvarchar(255) NULL,
    [Service_Per] float NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[SlavePurchase] (
    [Bouns] float NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Discount_Per] float NULL DEFAULT 0,
    [ExpiryDate] datetime NULL,
    [IndexRow] int NULL DEFAULT 0,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [Products_Desc] nvarchar(100) NULL,
    [Purchase_No] int NULL DEFAULT 0,
    [Qty] float NULL DEFAULT 0,
    [Sell_Price] float NULL DEFAULT 0,
    [serial] bit NULL DEFAULT 0,
    [Service_Per] float NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[SlaveReturnsProduct] (
    [BranchNo] int NULL DEFAULT 0,
    [Discount_Per] float NULL DEFAULT 0,
    [IndexRow] int NULL DEFAULT 0,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [OfferPrice] float NULL DEFAULT 0,
    [OfferQty] float NULL DEFAULT 0,
    [PosNo] int NULL DEFAULT 0,
    [Ptoducts_Desc] nvarchar(100) NULL,
    [Qty] float NULL DEFAULT 0,
    [Sell_Price] float NULL DEFAULT 0,
    [serial] bit NULL DEFAULT 0,
    [Service_Per] float NULL DEFAULT 0,
    [Slave_No] int NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[SlaveStaffMeals] (
    [Discount_Per] float NULL DEFAULT 0,
    [IndexRow] int NULL DEFAULT 0,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [Master_No] int NULL DEFAULT 0,
    [Ptoducts_Desc] nvarchar(255) NULL,
    [Qty] float NULL DEFAULT 0,
    [Sell_Price] float NULL DEFAULT 0,
    [serial] nvarchar(255) NULL,
    [Service_Per] float NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0,
    [User_ID] int NULL DEFAULT 0
);
GO
-- A held line is written without its company (InvoiceDataAcces.AddNew_SlaveWTable) and read back
-- for company 1 (Get_SlaveTable).
CREATE TABLE [dbo].[SlaveTable] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 1,
    [CurrentCarOdometer] nvarchar(255) NULL,
    [Cust_CarNumber] nvarchar(50) NULL,
    [CustomerID] int NULL DEFAULT 0,
    [CustomerName] nvarchar(255) NULL,
    [Discount_Per] float NULL DEFAULT 0,
    [IndexRow] int NULL DEFAULT 0,
    [isFamilyCombo] bit NULL DEFAULT 0,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [Item_ID] int NULL DEFAULT 0,
    [N_Set] nvarchar(255) NULL,
    [NumberOfPrint] int NULL DEFAULT 0,
    [OfferPrice] float NULL DEFAULT 0,
    [OfferQty] float NULL DEFAULT 0,
    [OldCarOdometer] nvarchar(255) NULL,
    [OldHoldNumber] int NULL DEFAULT 0,
    [Price_Type] int NULL DEFAULT 0,
    [Ptoducts_Desc] nvarchar(255) NULL,
    [Qty] float NULL DEFAULT 0,
    [QtyInHold] int NULL DEFAULT 0,
    [Sell_Price] float NULL DEFAULT 0,
    [Sell_Time] datetime NULL,
    [serial] bit NULL DEFAULT 0,
    [Service_Per] float NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Table_No] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0,
    [waterID] int NULL DEFAULT 0,
    [WithService] bit NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[SlaveWastedAndSample] (
    [BranchID] int NULL DEFAULT 1,
    [CompID] int NULL DEFAULT 1,
    [Discount_Per] float NULL DEFAULT 0,
    [IndexRow] int NULL DEFAULT 0,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [Master_No] int NULL DEFAULT 0,
    [MasterWS_Type] int NULL DEFAULT 0,
    [Ptoducts_Desc] nvarchar(255) NULL,
    [Qty] float NULL DEFAULT 0,
    [Sell_Price] float NULL DEFAULT 0,
    [serial] nvarchar(255) NULL,
    [Service_Per] float NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[SlavInvPre] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Discount_Per] decimal(18,3) NULL DEFAULT 0,
    [IndexRow] int NULL DEFAULT 0,
    [Inv_No] int NULL DEFAULT 0,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] decimal(18,3) NULL DEFAULT 0,
    [OfferPrice] decimal(18,3) NULL DEFAULT 0,
    [OfferQty] decimal(18,3) NULL DEFAULT 0,
    [Ptoducts_Desc] nvarchar(255) NULL,
    [Qty] decimal(18,3) NULL DEFAULT 0,
    [Sell_Price] decimal(18,3) NULL DEFAULT 0,
    [serial] bit NULL DEFAULT 0,
    [Service_Per] decimal(18,3) NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Tax_Per] decimal(18,3) NULL DEFAULT 0,
    [Unit_Price] decimal(18,3) NULL DEFAULT 0
);
GO
-- In the order of its insert: frm_Store reads the names to the cost account as columns 1 to 9 and the branch as 10.
CREATE TABLE [dbo].[Stores] (
    [Store_ID] int NULL DEFAULT 0,
    [Store_AName] nvarchar(255) NULL,
    [Store_EName] nvarchar(255) NULL,
    [Store_Address] nvarchar(255) NULL,
    [Store_Phone1] nvarchar(255) NULL,
    [Store_Phone2] nvarchar(255) NULL,
    [Store_Notes] nvarchar(255) NULL,
    [SalesStore] int NULL DEFAULT 0,
    [PurchasesStore] int NULL DEFAULT 0,
    [CostAccount] nvarchar(450) NULL,
    [BranchNo] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
-- In the order of SubCategoryData's insert: the product trees read Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc as columns 0 to 2.
CREATE TABLE [dbo].[SubCategories] (
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Sub_Cat_ADesc] nvarchar(255) NULL,
    [Sub_Cat_EDesc] nvarchar(255) NULL,
    [Cat_No] int NULL DEFAULT 0,
    [Sub_Cat_Image] nvarchar(255) NULL,
    [Sub_Cat_Printer] nvarchar(255) NULL,
    [Secondary_Printer] nvarchar(255) NULL,
    [IsCombo] bit NULL DEFAULT 0,
    [MainCategory_ID] int NULL DEFAULT 0,
    [IsVisible] bit NULL DEFAULT 0,
    [IsVisibleInPurchases] bit NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [FromTime] datetime NULL,
    [ToTime] datetime NULL,
    [Cat_EDesc] nvarchar(255) NULL,
    [NumberOfPrint] nvarchar(255) NULL,
    [ScreenNo] int NULL DEFAULT 0,
    [ShowOrderType] bit NULL DEFAULT 0
);
GO
-- In the order of its insert: frm_PurchasesSupplier reads the name to the contact's e-mail as columns 1 to 11.
CREATE TABLE [dbo].[Suppliers] (
    [Sup_ID] int NULL DEFAULT 0,
    [Sup_Name] nvarchar(255) NULL,
    [Sup_Address] nvarchar(250) NULL,
    [Sup_Phone1] nvarchar(50) NULL,
    [Sup_Phone2] nvarchar(50) NULL,
    [Sup_Fax] nvarchar(50) NULL,
    [Sup_Email] nvarchar(50) NULL,
    [Notes] nvarchar(250) NULL,
    [Contact_Name] nvarchar(100) NULL,
    [Contact_SSN] nvarchar(50) NULL,
    [Contact_Mobile] nvarchar(50) NULL,
    [Contact_Email] nvarchar(50) NULL,
    [Sup_UnderTax] bit NULL DEFAULT 0,
    [Sup_TaxNumber] nvarchar(50) NULL,
    [DebtRoof] int NULL DEFAULT 0,
    [DebtCount] int NULL DEFAULT 0,
    [ShowUnbiddenValue] bit NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [Acc] nvarchar(50) NULL
);
GO
CREATE TABLE [dbo].[SuppliersItems] (
    [ItemCost] float NULL DEFAULT 0,
    [ItemNo] nvarchar(50) NULL,
    [PurchasesDate] datetime NULL,
    [SupplierNo] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[TableReservation] (
    [C_ID] int NULL DEFAULT 0,
    [C_Name] nvarchar(255) NULL,
    [R_CodeCloseTable] nvarchar(255) NULL,
    [R_CodeOpenTable] nvarchar(255) NULL,
    [R_EndTime] datetime NULL,
    [R_ID] int NULL DEFAULT 0,
    [R_ImagePath] nvarchar(255) NULL,
    [R_IsAvailable] bit NULL DEFAULT 0,
    [R_IsConnectedToPort] nvarchar(255) NULL,
    [R_IsPerHour] bit NULL DEFAULT 0,
    [R_IsUsed] bit NULL DEFAULT 0,
    [R_Name] nvarchar(255) NULL,
    [R_RoomID] int NULL DEFAULT 0,
    [R_StartTime] datetime NULL,
    [R_TableBarcode] nvarchar(255) NULL,
    [R_TableNumber] nvarchar(50) NULL
);
GO
-- In the order of its insert: frm_TaxInfo reads the names, value and active flag as columns 1 to 4.
CREATE TABLE [dbo].[Tax] (
    [Tax_ID] int NULL DEFAULT 0,
    [TaxARDesc] nvarchar(255) NULL,
    [TAXEnDesc] nvarchar(255) NULL,
    [Tax_Value] float NULL DEFAULT 0,
    [NORSANIAActive] bit NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[TaxTypes] (
    [Tax_ID] int NULL DEFAULT 0,
    [Tax_Value] float NULL DEFAULT 0,
    [Tax_Desc] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[Tbl_Allert] (
    [DiscriptionsAr] nvarchar(255) NULL,
    [DiscriptionsEn] nvarchar(255) NULL,
    [EndDate] datetime NULL,
    [EndTime] datetime NULL,
    [ID] int NULL DEFAULT 0,
    [IsActive] bit NULL DEFAULT 0,
    [StartDate] datetime NULL,
    [StartTime] datetime NULL
);
GO
-- In the order of its insert: the city and region screens read ID, ArName, EnName as columns 0 to 2.
CREATE TABLE [dbo].[Tbl_Cities] (
    [ID] int NULL DEFAULT 0,
    [ArName] nvarchar(255) NULL,
    [EnName] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Tbl_InvNotTrans] (
    [Inv_No] int NULL DEFAULT 0,
    [OutLet_ID] nvarchar(255) NULL,
    [Branch_ID] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[Tbl_Premiums] (
    [CustomerID] int NULL DEFAULT 0,
    [FirstPaid] float NULL DEFAULT 0,
    [ID] int NULL DEFAULT 0,
    [PaidValue] float NULL DEFAULT 0,
    [PremiumCounts] nvarchar(255) NULL,
    [PremiumValue] float NULL DEFAULT 0,
    [VoucherNo] nvarchar(255) NULL,
    [PremiumDate] datetime NULL,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Tbl_PurchaseTrans] (
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [PurchaseNo] int NULL DEFAULT 0,
    [Vo_no] int NULL DEFAULT 0,
    [VtP] int NULL DEFAULT 0
);
GO
-- In the order of RegionData's insert: Frm_Region reads LanguageID as column 14.
CREATE TABLE [dbo].[Tbl_Region] (
    [ID] int NULL DEFAULT 0,
    [CityID] int NULL DEFAULT 0,
    [ArName] nvarchar(255) NULL,
    [EnName] nvarchar(255) NULL,
    [DeliveryValue] nvarchar(255) NULL,
    [DeliveryCost] nvarchar(255) NULL,
    [DeliveryTax] int NULL DEFAULT 0,
    [DeliveryCompany] nvarchar(255) NULL,
    [CompanyPhone] nvarchar(255) NULL,
    [DriverID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [CalcDeliveryValue] bit NULL DEFAULT 0,
    [CalcDeliveryCost] bit NULL DEFAULT 0,
    [PrintCount] nvarchar(255) NULL,
    [LanguageID] int NULL DEFAULT 0,
    [PrinterName] nvarchar(255) NULL,
    [IsActive] bit NULL DEFAULT 0,
    [RepType] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Tbl_SlavePremium] (
    [MasterID] int NULL DEFAULT 0,
    [Payback] bit NULL DEFAULT 0,
    [PremiumDate] datetime NULL,
    [PremiumValue] float NULL DEFAULT 0,
    [ID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Tbl_SMS] (
    [KeyNo] int NULL DEFAULT 0,
    [LinkUrl] nvarchar(255) NULL,
    [MsgText] nvarchar(255) NULL,
    [SendMsgToCust] bit NULL DEFAULT 0,
    [SendTime] datetime NULL,
    [SubCat] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Tbl_TransSale] (
    [BranchID] int NULL DEFAULT 0,
    [FromDate] datetime NULL,
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Invno] int NULL DEFAULT 0,
    [IsSale] bit NULL DEFAULT 0,
    [Todate] datetime NULL,
    [TranNumber] float NULL DEFAULT 0,
    [Vono] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Tbl_ZIPCode] (
    [BranchID] int NULL DEFAULT 0,
    [ID] int NULL DEFAULT 0,
    [Region_ID] int NULL DEFAULT 0,
    [ZIPCODE] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[TempCancelSlaveTable] (
    [CustomerName] nvarchar(255) NULL,
    [Discount_Per] float NULL DEFAULT 0,
    [IndexRow] int NULL DEFAULT 0,
    [isFamilyCombo] nvarchar(255) NULL,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [Item_ID] int NULL DEFAULT 0,
    [N_Set] nvarchar(255) NULL,
    [NumberOfPrint] nvarchar(255) NULL,
    [OldHoldNumber] int NULL DEFAULT 0,
    [Order_No] int NULL DEFAULT 0,
    [Price_Type] int NULL DEFAULT 0,
    [Ptoducts_Desc] nvarchar(255) NULL,
    [Qty] float NULL DEFAULT 0,
    [QtyInHold] float NULL DEFAULT 0,
    [Sell_Price] float NULL DEFAULT 0,
    [Sell_Time] datetime NULL,
    [serial] nvarchar(255) NULL,
    [Service_Per] float NULL DEFAULT 0,
    [StatusType] int NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Table_No] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0,
    [waterID] int NULL DEFAULT 0,
    [WithService] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[TempDSlaveTable] (
    [CustomerName] nvarchar(255) NULL,
    [Discount_Per] float NULL DEFAULT 0,
    [IndexRow] int NULL DEFAULT 0,
    [isFamilyCombo] nvarchar(255) NULL,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [Item_ID] int NULL DEFAULT 0,
    [NumberOfPrint] int NULL DEFAULT 0,
    [OldHoldNumber] int NULL DEFAULT 0,
    [Order_No] int NULL DEFAULT 0,
    [Price_Type] int NULL DEFAULT 0,
    [Ptoducts_Desc] nvarchar(255) NULL,
    [Qty] float NULL DEFAULT 0,
    [QtyInHold] int NULL DEFAULT 0,
    [Sell_Price] float NULL DEFAULT 0,
    [Sell_Time] datetime NULL,
    [serial] nvarchar(255) NULL,
    [Service_Per] float NULL DEFAULT 0,
    [StatusType] int NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Table_No] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0,
    [WithService] bit NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[TempIntegration] (
    [Amount] decimal(18,3) NULL DEFAULT 0,
    [ARC] nvarchar(255) NULL,
    [Balance] decimal(18,3) NULL DEFAULT 0,
    [BatchNum] decimal(18,3) NULL DEFAULT 0,
    [Branch_No] int NULL DEFAULT 0,
    [CardType] nvarchar(255) NULL,
    [ClientName] nvarchar(255) NULL,
    [EntryType] nvarchar(255) NULL,
    [ExpirationDate] datetime NULL,
    [Fee] decimal(18,3) NULL DEFAULT 0,
    [ID] int NULL DEFAULT 0,
    [Inv_NoIntegration] nvarchar(255) NULL,
    [message] nvarchar(255) NULL,
    [PaymentType] nvarchar(255) NULL,
    [Pos] int NULL DEFAULT 0,
    [Reference_Id] nvarchar(255) NULL,
    [ResponseCode] nvarchar(255) NULL,
    [Signature] nvarchar(255) NULL,
    [TaxAmount] decimal(18,3) NULL DEFAULT 0,
    [TipAmount] decimal(18,3) NULL DEFAULT 0,
    [TotalAmount] decimal(18,3) NULL DEFAULT 0,
    [TransactionType] nvarchar(255) NULL,
    [TransDateTime] datetime NULL,
    [TSI] nvarchar(255) NULL,
    [TVR] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[TempSlaveTable] (
    [CustomerName] nvarchar(255) NULL,
    [Discount_Per] float NULL DEFAULT 0,
    [IndexRow] int NULL DEFAULT 0,
    [isFamilyCombo] nvarchar(255) NULL,
    [Item_Barcode] nvarchar(50) NULL,
    [Item_Cost] float NULL DEFAULT 0,
    [Item_ID] int NULL DEFAULT 0,
    [N_Set] nvarchar(255) NULL,
    [NumberOfPrint] int NULL DEFAULT 0,
    [OldHoldNumber] int NULL DEFAULT 0,
    [Order_No] int NULL DEFAULT 0,
    [Price_Type] int NULL DEFAULT 0,
    [Ptoducts_Desc] nvarchar(255) NULL,
    [Qty] float NULL DEFAULT 0,
    [QtyInHold] int NULL DEFAULT 0,
    [ReturnToOrderScreen1] bit NULL DEFAULT 1,
    [ReturnToOrderScreen4] bit NULL DEFAULT 1,
    [ReturnToOrderScreen5] bit NULL DEFAULT 1,
    [ReturnToOrderScreen6] bit NULL DEFAULT 1,
    [Sell_Price] float NULL DEFAULT 0,
    [Sell_Time] datetime NULL,
    [serial] nvarchar(255) NULL,
    [Service_Per] float NULL DEFAULT 0,
    [StatusType] int NULL DEFAULT 0,
    [Sub_Cat_ID] int NULL DEFAULT 0,
    [Table_No] int NULL DEFAULT 0,
    [Tax_Per] float NULL DEFAULT 0,
    [Unit_Price] float NULL DEFAULT 0,
    [waterID] int NULL DEFAULT 0,
    [WithService] bit NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[TransctionPointsCustomer] (
    [Branch_No] int NULL DEFAULT 0,
    [Comp_ID] int NULL DEFAULT 0,
    [Invoice_No] int NULL DEFAULT 0,
    [Point_Id] int NULL DEFAULT 0,
    [PointCardNo] nvarchar(255) NULL,
    [PointsValue] float NULL DEFAULT 0,
    [Trans_Id] int NULL DEFAULT 0,
    [TranstionsDate] datetime NULL,
    [TypeTranstions] nvarchar(255) NULL,
    [Users_Id] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[UnitConvertion] (
    [Convertion_ID] int NULL DEFAULT 0,
    [Unit_ConvertionID] nvarchar(255) NULL,
    [Unit_ID] nvarchar(255) NULL,
    [UnitQty] float NULL DEFAULT 0,
    [UnitQtyConvertion] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[UnitProductConvertion] (
    [BigUnitBarcod] nvarchar(255) NULL,
    [BigUnitPrice] float NULL DEFAULT 0,
    [ItemNameOfBigUnitAr] nvarchar(255) NULL,
    [ItemNameOfBigUnitEn] nvarchar(255) NULL,
    [QuantityOfBigUnit] float NULL DEFAULT 0,
    [QuantityOfSmallUnit] float NULL DEFAULT 0,
    [SmallUnitBarcod] nvarchar(255) NULL
);
GO
-- In the order of UnitData's insert: FillUnitCombo takes the key from column 0 and the names from 1 and 2.
CREATE TABLE [dbo].[Units] (
    [Unit_ID] int NULL DEFAULT 0,
    [Unit_ADesc] nvarchar(255) NULL,
    [Unit_EDesc] nvarchar(255) NULL
);
GO
-- In the order of its insert: frm_UserGroups reads the names as columns 1 and 2.
CREATE TABLE [dbo].[UserGroups] (
    [UserGroup_ID] int NULL DEFAULT 0,
    [UserGroup_ADesc] nvarchar(255) NULL,
    [UserGroup_EDesc] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[UserInOut] (
    [ActionDate] datetime NULL,
    [ActionTime] datetime NULL,
    [InOrOut] nvarchar(255) NULL,
    [TodayDate] datetime NULL,
    [UserId] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[UserPremissions] (
    [User_ID] int NULL DEFAULT 0,
    [StaffMeals_Password] nvarchar(255) NULL,
    [Sample_Password] nvarchar(255) NULL,
    [ReturnProduct_Password] nvarchar(255) NULL,
    [DeleteItemOfGrid_Password] nvarchar(255) NULL,
    [OpenCash_Password] nvarchar(255) NULL,
    [Wasted_Password] nvarchar(255) NULL,
    [MaxDiscoun_Per] nvarchar(255) NULL,
    [AllowOpenCash] bit NULL DEFAULT 0,
    [AllowStaffOperation] bit NULL DEFAULT 0,
    [AllowSampleOperation] bit NULL DEFAULT 0,
    [AllowReturnProductOperation] bit NULL DEFAULT 0,
    [AllowWastedOperation] bit NULL DEFAULT 0,
    [AllowDiscounOperation] bit NULL DEFAULT 0,
    [PrintInvoice] nvarchar(255) NULL,
    [AllowPrintInvoice] bit NULL DEFAULT 0,
    [AllowPremissionsEdit] bit NULL DEFAULT 0,
    [AllowPremissionDelete] bit NULL DEFAULT 0,
    [AllowPremissionAdd] bit NULL DEFAULT 0,
    [ReceiptVouchaers] nvarchar(255) NULL,
    [AllowReceiptVouchaers] bit NULL DEFAULT 0,
    [PWAddNewItem] nvarchar(255) NULL,
    [AllowAddNewItem] bit NULL DEFAULT 0,
    [PrintProforma] nvarchar(255) NULL,
    [AllowPrintProforma] bit NULL DEFAULT 0,
    [ChangePrice] nvarchar(255) NULL,
    [AllowChangePrice] bit NULL DEFAULT 0,
    [AllowEDitPriceCustomer] bit NULL DEFAULT 0,
    [AllowChangeSalePrice] bit NULL DEFAULT 0,
    [PasswordChangeSalePrice] nvarchar(255) NULL,
    [ChangeTotal] bit NULL DEFAULT 0,
    [PrintGiftVoucher] bit NULL DEFAULT 0,
    [OnlyReturnProcess] bit NULL DEFAULT 0,
    [AddIssues] bit NULL DEFAULT 0,
    [AddPurchases] bit NULL DEFAULT 0,
    [AddReceipts] bit NULL DEFAULT 0,
    [AddReturnPurchases] bit NULL DEFAULT 0,
    [AddTransfer] bit NULL DEFAULT 0,
    [PrintBarcode] bit NULL DEFAULT 0,
    [ExitFromSalesScreen] nvarchar(255) NULL,
    [GetBackup] bit NULL DEFAULT 0,
    [PasswordDeleteItems] nvarchar(255) NULL,
    [OperSalesReport] bit NULL DEFAULT 0,
    [ChangePermitions] bit NULL DEFAULT 0,
    [AllowManufacturingQty] bit NULL DEFAULT 0,
    [Gifts] bit NULL DEFAULT 0,
    [Gifts_Valus] int NULL DEFAULT 0,
    [ReceivablesSales] bit NULL DEFAULT 0,
    [ShowStoreSale] bit NULL DEFAULT 0,
    [ShowProducts] bit NULL DEFAULT 0,
    [CaptenBackgroundHoldColor] nvarchar(255) NULL,
    [CaptenNameHoldColor] nvarchar(255) NULL,
    [PWDBtnSplit] nvarchar(255) NULL,
    [PwdChangeQty] nvarchar(255) NULL,
    [NoRePrintInvoices] nvarchar(255) NULL,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0,
    [AllowTaxFree] bit NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[Users] (
    [Address] nvarchar(255) NULL,
    [BranchID] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [Email_Address] nvarchar(255) NULL,
    [EndShift] int NULL DEFAULT 0,
    [Hired_Date] datetime NULL,
    [img_Path] nvarchar(255) NULL,
    [Language_ID] int NULL DEFAULT 0,
    [Phone_No] nvarchar(50) NULL,
    [User_Birthdate] datetime NULL,
    [User_Full_Name] nvarchar(255) NULL,
    [User_Group_No] int NULL DEFAULT 0,
    [User_Login_Name] nvarchar(255) NULL,
    [User_Pw] nvarchar(255) NULL,
    [User_Status] int NULL DEFAULT 0,
    [Users_ID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[VisitDay] (
    [AllDays] nvarchar(255) NULL,
    [BranchID] int NULL DEFAULT 1,
    [CompID] int NULL DEFAULT 1,
    [Friday] nvarchar(255) NULL,
    [Monday] nvarchar(255) NULL,
    [Saturday] nvarchar(255) NULL,
    [Sunday] nvarchar(255) NULL,
    [Sup_ID] int NULL DEFAULT 0,
    [Thursday] nvarchar(255) NULL,
    [Tuesday] nvarchar(255) NULL,
    [Wednesday] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[ProdactAlter] (
    [P_Barcode] nvarchar(50) NULL,
    [BarcodAlter] nvarchar(50) NULL,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[TransType] (
    [Trans_ID] int NULL DEFAULT 0,
    [Trans_ADesc] nvarchar(255) NULL,
    [Trans_EDesc] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[ProcessingType] (
    [ID] int NULL DEFAULT 0,
    [ADesc] nvarchar(255) NULL,
    [EDesc] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[setting] (
    [ID] int NULL DEFAULT 0,
    [Description] nvarchar(255) NULL,
    [Value] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[Test_SalesView] (
    [id] bigint NULL DEFAULT 0,
    [Outlet_ID] nvarchar(255) NULL,
    [branch_id] nvarchar(255) NULL,
    [trans_date] nvarchar(10) NULL,
    [trans_time] nvarchar(8) NULL,
    [receipt_number] int NULL DEFAULT 0,
    [item_code] nvarchar(50) NULL,
    [Barcode] nvarchar(50) NULL,
    [item_description] nvarchar(255) NULL,
    [quantity] float NULL DEFAULT 0,
    [unit_price] float NULL DEFAULT 0,
    [Total_Amount] float NULL DEFAULT 0,
    [Tax] float NULL DEFAULT 0,
    [beneficiary_id] nvarchar(50) NULL,
    [payment_method] nvarchar(50) NULL,
    [Packaging] nvarchar(255) NULL,
    [Discount] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[ActiveGroups] (
    [ActiveGroup_ID] int NULL DEFAULT 0,
    [ActiveGroup_AName] nvarchar(255) NULL,
    [ActiveGroup_EName] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[Check_Master] (
    [Check_Master_ID] int NULL DEFAULT 0,
    [Bank_No] int NULL DEFAULT 0,
    [Bank_Branch_No] int NULL DEFAULT 0,
    [Account_No] nvarchar(255) NULL,
    [Receipt_Date] datetime NULL,
    [First_Check_No] nvarchar(255) NULL,
    [Last_Check_No] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[Check_Details] (
    [Check_Details_ID] int NULL DEFAULT 0,
    [Check_Master_No] int NULL DEFAULT 0,
    [Check_No] nvarchar(255) NULL,
    [Chek_Status] int NULL DEFAULT 0,
    [Notes] nvarchar(255) NULL
);
GO
-- frm_ContractGroup reads the name, status, discount and English name as columns 1 to 4.
CREATE TABLE [dbo].[ContractGroups] (
    [Cust_Group_ID] int NULL DEFAULT 0,
    [Cust_Group_Name] nvarchar(255) NULL,
    [Cust_Group_Status] int NULL DEFAULT 0,
    [Cust_Group_Discount] float NULL DEFAULT 0,
    [Cust_Group_NameEng] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[Currency] (
    [Cur_ID] int NULL DEFAULT 0,
    [Cur_Name] nvarchar(255) NULL,
    [Cur_Code] nvarchar(50) NULL,
    [Cur_Convert_Value] float NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[PointInformation] (
    [Point_ID] int NULL DEFAULT 0,
    [Point_AName] nvarchar(255) NULL,
    [Point_EName] nvarchar(255) NULL,
    [Point_Status] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[IncomingVoucher_Master] (
    [IncomVouch_M_ID] int NULL DEFAULT 0,
    [IncomVouch_M_Srl] int NULL DEFAULT 0,
    [Store_No] int NULL DEFAULT 0,
    [User_No] int NULL DEFAULT 0,
    [IncomVouch_Date] datetime NULL,
    [Notes] nvarchar(255) NULL,
    [IncomVouch_InDate] datetime NULL,
    [RequestDate] datetime NULL,
    [CusvenNo] int NULL DEFAULT 0,
    [IncomVouch_Cusven] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[IncomingVoucher_Detail] (
    [IncomVouch_D_ID] int NULL DEFAULT 0,
    [IncomVouch_M_No] int NULL DEFAULT 0,
    [Product_No] int NULL DEFAULT 0,
    [Product_Qnty] float NULL DEFAULT 0,
    [Product_Price] float NULL DEFAULT 0,
    [Product_Total_Price] float NULL DEFAULT 0,
    [Product_Expire_Date] datetime NULL
);
GO
-- In SP_SetLastValues' parameter order: frm_Products reads the main and sub category, tax and unit as columns 1 to 4.
CREATE TABLE [dbo].[LastValues] (
    [StoreNo] int NULL DEFAULT 0,
    [MainCatNo] int NULL DEFAULT 0,
    [SubCatNo] int NULL DEFAULT 0,
    [TaxVal] float NULL DEFAULT 0,
    [UnitNo] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[TBlWait] (
    [Invoice_No] int NULL DEFAULT 0,
    [Sell_Date] date NULL,
    [Sell_Time] nvarchar(15) NULL,
    [User_Full_Name] nvarchar(255) NULL,
    [Cust_Name] nvarchar(255) NULL,
    [Paid_Value] float NULL DEFAULT 0,
    [point_No] int NULL DEFAULT 0,
    [CardType] int NULL DEFAULT 0,
    [Pymnt_Type_ID] int NULL DEFAULT 0,
    [Cust_ID] int NULL DEFAULT 0,
    [Cust_Address] nvarchar(255) NULL,
    [Cust_Phone] nvarchar(255) NULL,
    [Hold] int NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[SerialInv] (
    [SerialNo] nvarchar(255) NULL,
    [InvoiceNo] int NULL DEFAULT 0,
    [BarcodNo] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[OutExpenses] (
    [ID] int NULL DEFAULT 0,
    [PurchaseNo] int NULL DEFAULT 0,
    [Shipping] float NULL DEFAULT 0,
    [Insurance] float NULL DEFAULT 0,
    [Customsfees] float NULL DEFAULT 0,
    [Clearance] float NULL DEFAULT 0,
    [Transportation] float NULL DEFAULT 0,
    [Workers] float NULL DEFAULT 0,
    [Tax] float NULL DEFAULT 0,
    [Storage] float NULL DEFAULT 0,
    [CompID] int NULL DEFAULT 0,
    [BranchID] int NULL DEFAULT 0
);
GO
CREATE TABLE [dbo].[MaterialBalanceSettings] (
    [SettingNo] int NULL DEFAULT 0,
    [SettingName] nvarchar(255) NULL,
    [MainGroup] int NULL DEFAULT 0,
    [SubGroup] int NULL DEFAULT 0,
    [KeyPrfix] nvarchar(50) NULL,
    [ExportType] int NULL DEFAULT 0,
    [FilePath] nvarchar(255) NULL,
    [Waight] float NULL DEFAULT 0,
    [Price] float NULL DEFAULT 0,
    [PCharCount] nvarchar(50) NULL
);
GO
CREATE TABLE [dbo].[Trans_Master] (
    [ID] int NULL DEFAULT 0,
    [TransDate] datetime NULL,
    [StoreFrom] int NULL DEFAULT 0,
    [StoreTo] int NULL DEFAULT 0,
    [Note] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[Trans_Details] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [MasterID] int NULL DEFAULT 0,
    [Barcode] nvarchar(50) NULL,
    [Qty] float NULL DEFAULT 0,
    [Cost] float NULL DEFAULT 0
);

GO

-- The payment-terminal integration settings live in their own database, MassIntegrationDb
-- (frm_ProgramSettings builds its connection from CS.txt with that catalog; 003's IntegrationDAL
-- reads and writes tables Integration and IntegrationLog there). Each batch of this file opens
-- its own connection, so the USE below stays inside its batch.
IF DB_ID(N'MassIntegrationDb') IS NULL
    CREATE DATABASE [MassIntegrationDb]
GO
USE [MassIntegrationDb];
IF OBJECT_ID(N'dbo.Integration', N'U') IS NULL
CREATE TABLE [dbo].[Integration] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [PosId] nvarchar(50) NULL,
    [Title] nvarchar(255) NULL,
    [baseUrl] nvarchar(500) NULL,
    [settings] nvarchar(max) NULL,
    [links] nvarchar(max) NULL,
    [Type] int NULL DEFAULT 0,
    [Request_Type] int NULL DEFAULT 0,
    [IsActive] bit NULL DEFAULT 0
);
IF OBJECT_ID(N'dbo.IntegrationLog', N'U') IS NULL
CREATE TABLE [dbo].[IntegrationLog] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IntegrationTitle] nvarchar(255) NULL,
    [Request] nvarchar(max) NULL,
    [Response] nvarchar(max) NULL,
    [Status] int NULL DEFAULT 0,
    [ExecutionTime] datetime NULL,
    [ExecutionDuration] int NULL DEFAULT 0
);
GO

-- dbo.Split: the pieces of a delimited list, one row each in column items
-- (Flavors.vb and RestDataAcces.vb read the ExtraLevel lists of flavour ids through it).
CREATE FUNCTION [dbo].[Split] (@String nvarchar(max), @Delimiter nvarchar(10))
RETURNS @Result TABLE (items nvarchar(4000))
AS
BEGIN
    DECLARE @Pos int;
    DECLARE @Piece nvarchar(4000);
    IF @String IS NULL RETURN;
    SET @Pos = CHARINDEX(@Delimiter, @String);
    WHILE @Pos > 0
    BEGIN
        SET @Piece = LEFT(@String, @Pos - 1);
        IF LEN(@Piece) > 0 INSERT INTO @Result (items) VALUES (@Piece);
        SET @String = SUBSTRING(@String, @Pos + LEN(@Delimiter), LEN(@String));
        SET @Pos = CHARINDEX(@Delimiter, @String);
    END
    IF LEN(@String) > 0 INSERT INTO @Result (items) VALUES (@String);
    RETURN;
END
GO
-- Orders shown on order screen 1 (frm_OrderSecreen1X), invoices and open table orders.
CREATE FUNCTION [dbo].[GetScreenOrder1WithTables] (@BranchNo int, @FromDate datetime, @ToDate datetime)
RETURNS TABLE
AS
RETURN (
    SELECT m.Invoice_No, m.Sell_Time, m.Order_Type_No, c.Cust_Name, 0 AS IsTable, m.Invoice_No AS TableNo,
           0 AS StatusType, m.ReturnToOrderScreen1, m.point_No, m.Branch_No
    FROM MasterInvoice m LEFT OUTER JOIN Customers c ON c.Cust_ID = m.Customer_No
    WHERE m.Sell_Time BETWEEN @FromDate AND @ToDate
    UNION ALL
    SELECT t.Order_No AS Invoice_No, MAX(t.Sell_Time) AS Sell_Time, 1 AS Order_Type_No, MAX(t.CustomerName) AS Cust_Name, 1 AS IsTable,
           t.Table_No AS TableNo, MAX(t.StatusType) AS StatusType, MAX(CAST(t.ReturnToOrderScreen1 AS int)) AS ReturnToOrderScreen1, 0 AS point_No, 0 AS Branch_No
    FROM TempSlaveTable t
    WHERE t.Sell_Time BETWEEN @FromDate AND @ToDate
    GROUP BY t.Order_No, t.Table_No
)
GO
-- Orders shown on order screen 1 when the program runs without tables: invoices only.
CREATE FUNCTION [dbo].[GetScreenOrder1WithOutTables] (@BranchNo int, @FromDate datetime, @ToDate datetime)
RETURNS TABLE
AS
RETURN (
    SELECT m.Invoice_No, m.Sell_Time, m.Order_Type_No, c.Cust_Name, 0 AS IsTable, m.Invoice_No AS TableNo,
           0 AS StatusType, m.ReturnToOrderScreen1, m.point_No, m.Branch_No
    FROM MasterInvoice m LEFT OUTER JOIN Customers c ON c.Cust_ID = m.Customer_No
    WHERE m.Sell_Time BETWEEN @FromDate AND @ToDate
)
GO
-- Orders shown on order screen 4 (frm_OrderSecreen4X), invoices and open table orders.
CREATE FUNCTION [dbo].[GetScreenOrder4WithTables] (@BranchNo int, @FromDate datetime, @ToDate datetime)
RETURNS TABLE
AS
RETURN (
    SELECT m.Invoice_No, m.Sell_Time, m.Order_Type_No, c.Cust_Name, 0 AS IsTable, m.Invoice_No AS TableNo,
           0 AS StatusType, m.ReturnToOrderScreen4, m.point_No, m.Branch_No
    FROM MasterInvoice m LEFT OUTER JOIN Customers c ON c.Cust_ID = m.Customer_No
    WHERE m.Sell_Time BETWEEN @FromDate AND @ToDate
    UNION ALL
    SELECT t.Order_No AS Invoice_No, MAX(t.Sell_Time) AS Sell_Time, 1 AS Order_Type_No, MAX(t.CustomerName) AS Cust_Name, 1 AS IsTable,
           t.Table_No AS TableNo, MAX(t.StatusType) AS StatusType, MAX(CAST(t.ReturnToOrderScreen4 AS int)) AS ReturnToOrderScreen4, 0 AS point_No, 0 AS Branch_No
    FROM TempSlaveTable t
    WHERE t.Sell_Time BETWEEN @FromDate AND @ToDate
    GROUP BY t.Order_No, t.Table_No
)
GO
-- Orders shown on order screen 4 when the program runs without tables: invoices only.
CREATE FUNCTION [dbo].[GetScreenOrder4WithOutTables] (@BranchNo int, @FromDate datetime, @ToDate datetime)
RETURNS TABLE
AS
RETURN (
    SELECT m.Invoice_No, m.Sell_Time, m.Order_Type_No, c.Cust_Name, 0 AS IsTable, m.Invoice_No AS TableNo,
           0 AS StatusType, m.ReturnToOrderScreen4, m.point_No, m.Branch_No
    FROM MasterInvoice m LEFT OUTER JOIN Customers c ON c.Cust_ID = m.Customer_No
    WHERE m.Sell_Time BETWEEN @FromDate AND @ToDate
)
GO
-- Orders shown on order screen 5 (frm_OrderSecreen5X), invoices and open table orders.
CREATE FUNCTION [dbo].[GetScreenOrder5WithTables] (@BranchNo int, @FromDate datetime, @ToDate datetime)
RETURNS TABLE
AS
RETURN (
    SELECT m.Invoice_No, m.Sell_Time, m.Order_Type_No, c.Cust_Name, 0 AS IsTable, m.Invoice_No AS TableNo,
           0 AS StatusType, m.ReturnToOrderScreen5, m.point_No, m.Branch_No
    FROM MasterInvoice m LEFT OUTER JOIN Customers c ON c.Cust_ID = m.Customer_No
    WHERE m.Sell_Time BETWEEN @FromDate AND @ToDate
    UNION ALL
    SELECT t.Order_No AS Invoice_No, MAX(t.Sell_Time) AS Sell_Time, 1 AS Order_Type_No, MAX(t.CustomerName) AS Cust_Name, 1 AS IsTable,
           t.Table_No AS TableNo, MAX(t.StatusType) AS StatusType, MAX(CAST(t.ReturnToOrderScreen5 AS int)) AS ReturnToOrderScreen5, 0 AS point_No, 0 AS Branch_No
    FROM TempSlaveTable t
    WHERE t.Sell_Time BETWEEN @FromDate AND @ToDate
    GROUP BY t.Order_No, t.Table_No
)
GO
-- Orders shown on order screen 5 when the program runs without tables: invoices only.
CREATE FUNCTION [dbo].[GetScreenOrder5WithOutTables] (@BranchNo int, @FromDate datetime, @ToDate datetime)
RETURNS TABLE
AS
RETURN (
    SELECT m.Invoice_No, m.Sell_Time, m.Order_Type_No, c.Cust_Name, 0 AS IsTable, m.Invoice_No AS TableNo,
           0 AS StatusType, m.ReturnToOrderScreen5, m.point_No, m.Branch_No
    FROM MasterInvoice m LEFT OUTER JOIN Customers c ON c.Cust_ID = m.Customer_No
    WHERE m.Sell_Time BETWEEN @FromDate AND @ToDate
)
GO
-- Orders shown on order screen 6 (frm_OrderSecreen6X), invoices and open table orders.
CREATE FUNCTION [dbo].[GetScreenOrder6WithTables] (@BranchNo int, @FromDate datetime, @ToDate datetime)
RETURNS TABLE
AS
RETURN (
    SELECT m.Invoice_No, m.Sell_Time, m.Order_Type_No, c.Cust_Name, 0 AS IsTable, m.Invoice_No AS TableNo,
           0 AS StatusType, m.ReturnToOrderScreen6, m.point_No, m.Branch_No
    FROM MasterInvoice m LEFT OUTER JOIN Customers c ON c.Cust_ID = m.Customer_No
    WHERE m.Sell_Time BETWEEN @FromDate AND @ToDate
    UNION ALL
    SELECT t.Order_No AS Invoice_No, MAX(t.Sell_Time) AS Sell_Time, 1 AS Order_Type_No, MAX(t.CustomerName) AS Cust_Name, 1 AS IsTable,
           t.Table_No AS TableNo, MAX(t.StatusType) AS StatusType, MAX(CAST(t.ReturnToOrderScreen6 AS int)) AS ReturnToOrderScreen6, 0 AS point_No, 0 AS Branch_No
    FROM TempSlaveTable t
    WHERE t.Sell_Time BETWEEN @FromDate AND @ToDate
    GROUP BY t.Order_No, t.Table_No
)
GO
-- Orders shown on order screen 6 when the program runs without tables: invoices only.
CREATE FUNCTION [dbo].[GetScreenOrder6WithOutTables] (@BranchNo int, @FromDate datetime, @ToDate datetime)
RETURNS TABLE
AS
RETURN (
    SELECT m.Invoice_No, m.Sell_Time, m.Order_Type_No, c.Cust_Name, 0 AS IsTable, m.Invoice_No AS TableNo,
           0 AS StatusType, m.ReturnToOrderScreen6, m.point_No, m.Branch_No
    FROM MasterInvoice m LEFT OUTER JOIN Customers c ON c.Cust_ID = m.Customer_No
    WHERE m.Sell_Time BETWEEN @FromDate AND @ToDate
)
GO

-- Sales lines in the form the head office's Test_SalesView takes them (RestDataAcces):
-- dates as yyyy.mm.dd text and times as hh:mi:ss text, so CONVERT(..., 102) reads them back;
-- Outlet_ID and branch_id are the local branch's CompNote and BranchNote.
CREATE VIEW [dbo].[Test_Sales_View]
AS
SELECT ROW_NUMBER() OVER (ORDER BY m.Sell_Time, s.Inv_No, s.IndexRow) AS ID,
       b.CompNote AS Outlet_ID, b.BranchNote AS branch_id,
       CONVERT(nvarchar(10), m.Sell_Date, 102) AS trans_date,
       CONVERT(nvarchar(8), m.Sell_Time, 108) AS trans_time,
       m.Invoice_No AS receipt_number, p.P_ID AS item_code, s.Item_Barcode AS Barcode,
       s.Ptoducts_Desc AS item_description, s.Qty AS quantity, s.Sell_Price AS unit_price,
       s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) * (1 + ISNULL(s.Tax_Per, 0)) AS Total_Amount,
       s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) * ISNULL(s.Tax_Per, 0) AS Tax,
       m.Customer_No AS beneficiary_id, pt.EDesc AS payment_method, u.Unit_EDesc AS Packaging,
       s.Discount_Per AS Discount
FROM MasterInvoice m
INNER JOIN SlaveInv s ON s.Inv_No = m.Invoice_No AND s.POSNo = m.point_No AND s.BranchNo = m.Branch_No
LEFT OUTER JOIN Products p ON p.P_Barcode = s.Item_Barcode AND p.BranchID = m.Branch_No
LEFT OUTER JOIN Units u ON u.Unit_ID = p.P_Unit_No
LEFT OUTER JOIN PaymentsTypes pt ON pt.Pymnt_Type_ID = m.payment_type_No
CROSS JOIN (SELECT TOP 1 CompNote, BranchNote FROM Branchs ORDER BY LocalBranch DESC, BranchNo) b
GO
-- Held (not yet paid) order lines in the same form as Test_Sales_View.
CREATE VIEW [dbo].[Test_Hold_View]
AS
SELECT ROW_NUMBER() OVER (ORDER BY h.HoldTime, t.Table_No, t.IndexRow) AS id,
       b.CompNote AS Outlet_ID, b.BranchNote AS branch_id,
       CONVERT(nvarchar(10), h.HoldTime, 102) AS trans_date,
       CONVERT(nvarchar(8), h.HoldTime, 108) AS trans_time,
       h.Hold_Number AS receipt_number, p.P_ID AS item_code, t.Item_Barcode AS Barcode,
       t.Ptoducts_Desc AS item_description, t.Qty AS quantity, t.Sell_Price AS unit_price,
       t.Qty * t.Sell_Price * (1 - ISNULL(t.Discount_Per, 0)) * (1 + ISNULL(t.Tax_Per, 0)) AS Total_Amount,
       t.Qty * t.Sell_Price * (1 - ISNULL(t.Discount_Per, 0)) * ISNULL(t.Tax_Per, 0) AS Tax,
       h.CustomerID AS beneficiary_id, N'Hold' AS payment_method, u.Unit_EDesc AS Packaging,
       t.Discount_Per AS Discount
FROM Hold_Table h
INNER JOIN SlaveTable t ON t.Table_No = h.Hold_Number AND t.BranchID = h.BranchID
LEFT OUTER JOIN Products p ON p.P_Barcode = t.Item_Barcode AND p.BranchID = h.BranchID
LEFT OUTER JOIN Units u ON u.Unit_ID = p.P_Unit_No
CROSS JOIN (SELECT TOP 1 CompNote, BranchNote FROM Branchs ORDER BY LocalBranch DESC, BranchNo) b
GO

-- Rows a new database needs. Company 1, branch 1, point 1 are what the login screen falls back
-- to (frm_Login: CompID 1 when Company_Informations is empty); the Branchs row itself is written
-- by SP_InsertData from the wizard's values. The first user's password is 1, the one password
-- frm_Login compares without encrypting it. AuthorityToUseTheProgram stays empty, as in a fresh
-- install.
DECLARE @i int;
SET @i = 1;
WHILE @i <= 264
BEGIN
    -- ProgramSettingsDataAcces.GetAllSettings reads Status by position (ID order) for point 1
    -- and loops until point 1 has rows; AddPoints_Informations copies these rows to new points.
    INSERT INTO SettingsProgram (PointNumber, ID, Description, Status, Password, CompID, BranchID)
    VALUES (1, @i, N'Setting ' + CAST(@i AS nvarchar(10)), N'0', NULL, 1, 1);
    SET @i = @i + 1;
END
-- The gift-voucher validity (114) and the return period (130) are day counts of 1 to 365.
UPDATE SettingsProgram SET Status = N'1' WHERE ID IN (114, 130);
-- Setting 45's password is the open-cash password of the point; empty is none (the sales screen
-- asks for it when it is not empty).
UPDATE SettingsProgram SET Password = N'' WHERE ID = 45;
-- Setting 25 prints the invoice (setting 13, the wizard's "print invoice now") with each order.
UPDATE SettingsProgram SET Status = N'1' WHERE ID = 25;
-- Company 1, which the wizard's company step updates and the reports join to their rows; its name
-- and tax number are read as text before the branch (A_SharedClass.Get_CompanyInfo).
INSERT INTO Company_Informations (Comp_ID, Comp_AName, Comp_EName, Tax_Number, CompID, BranchID) VALUES (1, N'', N'', N'', 1, 1);
-- Setting 195 (arrSetting(194)) is the point's currency, a CurrencySetting row; the sales screen
-- shows its code beside the totals. Setting 240 is the font size of the sales screen's customer list.
UPDATE SettingsProgram SET Status = N'1' WHERE ID = 195;
UPDATE SettingsProgram SET Status = N'12' WHERE ID = 240;
-- Settings 258 to 260 are the colours tab's scroll bars (HScrollBar1 to 3, saved as 258 to 260 and
-- read back as arrSetting(257) to (259)): the item buttons' image size (50 to 110), and the font
-- sizes of the sales screen's item buttons and their price labels (6 to 30), at the bars' own values.
UPDATE SettingsProgram SET Status = N'50' WHERE ID = 258;
UPDATE SettingsProgram SET Status = N'10' WHERE ID = 259;
UPDATE SettingsProgram SET Status = N'20' WHERE ID = 260;
-- Setting 242 (arrSetting(241)) is BlackStart, the wait tab's start number of its orders (1000 or
-- more); the login deletes held orders and tables from it up when it finds no internet.
UPDATE SettingsProgram SET Status = N'1000' WHERE ID = 242;
-- Settings 101 and 221 (arrSetting(100) and (220)) are the backup files' paths, which the backup tab
-- sets; empty is none. Setting 222 (arrSetting(221)), the points tab's RB_ByQty, stays 0 (False).
UPDATE SettingsProgram SET Status = N'' WHERE ID IN (101, 221);
-- Setting 57 (arrSetting(56)) is the cash printer, one of the installed printers that the General
-- tab lists: POS, the till's printer queue.
UPDATE SettingsProgram SET Status = N'POS' WHERE ID = 57;
-- Settings 58 to 82 and 94 are the sales screen's colours (ARGB as text, read by fillFromColors):
-- white panels and rows, black text, navy selected rows with white text.
UPDATE SettingsProgram SET Status = N'-1' WHERE ID BETWEEN 58 AND 82;
UPDATE SettingsProgram SET Status = N'-16777216' WHERE ID IN (59, 60, 63, 66, 67, 69, 71, 73, 75, 77, 94);
UPDATE SettingsProgram SET Status = N'-16777088' WHERE ID IN (80, 81);
INSERT INTO CurrencySetting (CurrencyID, CurrencyCode, EnglishCurrencyName, EnglishPluralCurrencyName, EnglishCurrencyPartName,
    EnglishPluralCurrencyPartName, Arabic1CurrencyName, Arabic1CurrencyPartName, PartPrecision)
VALUES (1, N'JD', N'Dinar', N'Dinars', N'Fils', N'Fils', N'دينار', N'فلس', N'3');
-- Counts no lower than the settings screen's number boxes take.
UPDATE SettingsProgram SET Status = N'5' WHERE ID = 135;
UPDATE SettingsProgram SET Status = N'2' WHERE ID = 141;
-- Setting 229 is the format of amounts (0.000 or 0.00 on the settings screen).
UPDATE SettingsProgram SET Status = N'0.000' WHERE ID = 229;
-- Settings 147 and 148 are the day's start and end (the settings screen's HH:mm boxes); the order
-- screens read the day's orders between them, and the reports add them to their dates.
UPDATE SettingsProgram SET Status = N'00:00' WHERE ID = 147;
UPDATE SettingsProgram SET Status = N'23:59' WHERE ID = 148;
INSERT INTO PaymentsTypes (Pymnt_Type_ID, ADesc, EDesc) VALUES
 (1, N'نقدي', N'Cash'), (2, N'نقدي 2', N'Cash 2'), (3, N'فيزا', N'Visa'), (4, N'ماستر', N'Master'),
 (5, N'شيك', N'Cheque'), (6, N'قسيمة هدية', N'Gift'), (7, N'آجل', N'Credit'), (8, N'متعدد', N'Multi'),
 (9, N'معفى من الضريبة', N'Tax Free'), (10, N'أمريكان إكسبريس', N'American Express'), (11, N'قسائم الغذاء', N'Food Stamp'),
 (12, N'ديسكفر', N'Discover Card'), (13, N'نقاط', N'Points');
-- Order_Type_No as the payment screens save it (enmOrderType) and the order screens and delivery reports read it.
INSERT INTO OrderType (No, ADesc, EDesc) VALUES (1, N'سفري', N'Takeaway'), (2, N'توصيل', N'Delivery'), (3, N'صالة', N'Dine in'), (4, N'طلب إلكتروني', N'API');
-- The restaurant's tables 1 to 20 (Hold_Table, numbers under 300), free: the hold picker offers the
-- free ones, holding an order takes its table and paying the order frees it again.
DECLARE @TableNo int;
SET @TableNo = 1;
WHILE @TableNo <= 20
BEGIN
    INSERT INTO Hold_Table (Hold_Number, SortedNo, Hold_Status, btnPrintProfoma, CompID, BranchID, BranchNo) VALUES (@TableNo, @TableNo, 0, 0, 1, 1, 1);
    SET @TableNo = @TableNo + 1;
END
-- The user card selects the third group of the branch when it opens; 5 are the delivery drivers
-- (the delivery report) and 6 the company's managers (signed in at every branch).
INSERT INTO UserGroups (UserGroup_ID, UserGroup_ADesc, UserGroup_EDesc, CompID, BranchID) VALUES (1, N'مدير', N'Admin', 1, 1), (2, N'كاشير', N'Cashier', 1, 1),
 (5, N'سائق', N'Driver', 1, 1), (6, N'مدير الشركة', N'Company manager', 1, 1);
-- The first user's dates are days: the user card's date boxes take none later than today.
INSERT INTO Users (Users_ID, User_Login_Name, User_Full_Name, User_Pw, User_Group_No, User_Status, Language_ID, Phone_No, Email_Address, Address,
    User_Birthdate, Hired_Date, img_Path, EndShift, CompID, BranchID)
VALUES (1, N'admin', N'Admin', N'1', 1, 1, 1, N'', N'', N'', CAST(GETDATE() AS date), CAST(GETDATE() AS date), N'', 0, 1, 1);
INSERT INTO UserPremissions (User_ID, CompID, BranchID, AllowOpenCash, AllowStaffOperation, AllowSampleOperation, AllowReturnProductOperation,
    AllowWastedOperation, AllowDiscounOperation, AllowPrintInvoice, AllowPremissionsEdit, AllowPremissionDelete, AllowPremissionAdd,
    AllowReceiptVouchaers, AllowAddNewItem, AllowPrintProforma, AllowChangePrice, AllowEDitPriceCustomer, AllowChangeSalePrice, ChangeTotal,
    PrintGiftVoucher, AddIssues, AddPurchases, AddReceipts, AddReturnPurchases, AddTransfer, PrintBarcode, GetBackup, OperSalesReport,
    ChangePermitions, AllowManufacturingQty, Gifts, ReceivablesSales, ShowStoreSale, ShowProducts, AllowTaxFree, OnlyReturnProcess, MaxDiscoun_Per,
    StaffMeals_Password, Sample_Password, ReturnProduct_Password, DeleteItemOfGrid_Password, OpenCash_Password, Wasted_Password, PrintInvoice,
    ReceiptVouchaers, PWAddNewItem, PrintProforma, ChangePrice, PasswordChangeSalePrice, ExitFromSalesScreen, PasswordDeleteItems, PwdChangeQty,
    PWDBtnSplit, NoRePrintInvoices, Gifts_Valus)
VALUES (1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 0, N'100',
    N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'0', 0);
INSERT INTO Customers (Cust_ID, Cust_Name, Cust_Grp_No, Cust_Status_No, CompID, BranchID, Register_Date) VALUES (1, N'Cash customer', 1, 1, 1, 1, GETDATE());
-- The customers that the code reserves: 2 the offer customer (its sales are saved as the cash
-- customer's), 1000000 the EBT customer and 10000001 the Visa customer (a card sale of the cash
-- customer). The customer card numbers a new customer after the highest below 1000000.
INSERT INTO Customers (Cust_ID, Cust_Name, Cust_Grp_No, Cust_Status_No, CompID, BranchID, Register_Date) VALUES
 (2, N'offer', 1, 1, 1, 1, GETDATE()), (1000000, N'EBT customer', 1, 1, 1, 1, GETDATE()), (10000001, N'Visa customer', 1, 1, 1, 1, GETDATE());
INSERT INTO CustomersGroups (Cust_Group_ID, Cust_Group_Name, Cust_Group_NameEng, Cust_Group_Status, Cust_Group_Discount, CompID, BranchID) VALUES (1, N'عام', N'General', 1, 0, 1, 1);
INSERT INTO CustomersGroups_Status (CustGrp_Status_ID, CustGrp_Status_Desc, CustGrp_Status_EDesc, CompID, BranchID) VALUES (1, N'Active', N'Active', 1, 1), (2, N'Inactive', N'Inactive', 1, 1);
-- The customer card gives a new customer the first city and region, and the customer's details are read joined
-- to them (their price type on the sales screen, the card itself): one of each.
INSERT INTO Tbl_Cities (ID, ArName, EnName, CompID, BranchID) VALUES (1, N'المدينة', N'City', 1, 1);
INSERT INTO Tbl_Region (ID, CityID, ArName, EnName, DeliveryValue, DeliveryCost, BranchID, IsActive, CompID) VALUES (1, 1, N'المنطقة', N'Region', N'0', N'0', 1, 1, 1);
INSERT INTO Stores (Store_ID, Store_AName, Store_EName, SalesStore, PurchasesStore, BranchNo, BranchID, CompID) VALUES (1, N'المخزن الرئيسي', N'Main store', 1, 1, 1, 1, 1);
-- Unit 2 is the weight unit: the item card's scale button gives it, and the sales screen reads a
-- scale barcode's digits as thousandths of it.
INSERT INTO Units (Unit_ID, Unit_ADesc, Unit_EDesc) VALUES (1, N'حبة', N'Piece'), (2, N'كيلو', N'Kg');
INSERT INTO Tax (Tax_ID, TaxARDesc, TAXEnDesc, Tax_Value, NORSANIAActive) VALUES (1, N'بدون ضريبة', N'No tax', 0, 1);
INSERT INTO TaxTypes (Tax_ID, Tax_Value, Tax_Desc) VALUES (1, 0, N'No tax');
-- One row per language that a user can be given on the user card (ID as InterfaceLanguage: 1 English,
-- 2 Arabic); the interface language is read from the first.
INSERT INTO Language (ID, [Desc], InterfaceLanguage, CompID, BranchID) VALUES (1, N'English', 1, 1, 1), (2, N'العربية', 1, 1, 1);
INSERT INTO PriceType (Price_ID, PriceDecAr, PriceDecEn) VALUES (1, N'سعر 1', N'Price 1'), (2, N'سعر 2', N'Price 2'), (3, N'سعر 3', N'Price 3');
INSERT INTO PurchaseType (TypeID, PurchaseDescAr, PurchaseDescEn) VALUES (1, N'نقدي', N'Cash'), (2, N'آجل', N'Credit');
INSERT INTO TransType (Trans_ID, Trans_ADesc, Trans_EDesc) VALUES (1, N'شراء', N'Purchase'), (2, N'مرتجع شراء', N'Purchase return');
-- The order screens are only read and updated (ScreensSettingsDA, frm_OrderSecreen*): one row per
-- screen form of point 1, switched off until frm_ScreensSettings turns it on; each screen's Next,
-- Prev and Position keys are keys of its combos that no other screen holds (Save takes no empty one).
INSERT INTO Screens (ScreenNo, ScreenDesc, ScreenForm, ScreenActive, ScreenX, ScreenY, DisplayOrderNo, MoveNext, MovePrev, Position5, Point) VALUES
 (1, N'Screen 1', N'frm_OrderSecreen1X', 0, N'0', N'0', 0, N'Add', N'Subtract', N'Multiply', 1), (2, N'Screen 2', N'frm_OrderSecreen2', 0, N'0', N'0', 0, N'NumPad1', N'NumPad2', N'NumPad3', 1),
 (3, N'Screen 3', N'frm_OrderSecreen3', 0, N'0', N'0', 0, N'NumPad4', N'NumPad5', N'NumPad6', 1), (4, N'Screen 4', N'frm_OrderSecreen4X', 0, N'0', N'0', 0, N'NumPad7', N'NumPad8', N'NumPad9', 1),
 (5, N'Screen 5', N'frm_OrderSecreen5X', 0, N'0', N'0', 0, N'MediaNextTrack', N'MediaPreviousTrack', N'MediaPlayPause', 1),
 (6, N'Screen 6', N'frm_OrderSecreen6X', 0, N'0', N'0', 0, N'VolumeUp', N'VolumeDown', N'MediaStop', 1);
INSERT INTO MasterWS_Type (MasterWS_ID, Desc_Arabic, Desc_English) VALUES (1, N'تالف', N'Wasted'), (2, N'عينة', N'Sample');
GO

CREATE PROCEDURE [dbo].[SP_AddNew_Unit]
    @UnitID int = NULL,
    @UnitADesc nvarchar(255) = NULL,
    @UnitEDesc nvarchar(255) = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [Units] WHERE Unit_ADesc = @UnitADesc)
        RETURN -1;
    INSERT INTO [Units] (Unit_ID, Unit_ADesc, Unit_EDesc)
    VALUES (@UnitID, @UnitADesc, @UnitEDesc);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_Unit]
    @UnitID int = NULL,
    @UnitADesc nvarchar(255) = NULL,
    @UnitEDesc nvarchar(255) = NULL
AS
BEGIN
    UPDATE [Units] SET Unit_ADesc = @UnitADesc, Unit_EDesc = @UnitEDesc
    WHERE Unit_ID = @UnitID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_Unit]
    @UnitID int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM Products WHERE P_Unit_No = @UnitID)
        RETURN 0;
    DELETE FROM Units WHERE Unit_ID = @UnitID;
    RETURN 1;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_UnitInformations_ByID]
    @UnitID int = NULL
AS
BEGIN
    SELECT * FROM [Units] WHERE Unit_ID = @UnitID;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_UnitInformations]
AS
BEGIN
    -- FillUnitCombo reads the ID and the two names by position.
    SELECT Unit_ID, Unit_ADesc, Unit_EDesc FROM [Units] ORDER BY Unit_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_Unit]
    @UnitID int OUTPUT
AS
BEGIN
    SELECT @UnitID = ISNULL(MAX(Unit_ID), 0) FROM [Units];
    SELECT @UnitID;
END

GO
CREATE PROCEDURE [dbo].[SP_CheckUnitChild]
    @UnitID int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [Products] WHERE P_Unit_No = @UnitID)
        RETURN 1;
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_MainCategory]
    @CatID int = NULL,
    @CatADesc nvarchar(255) = NULL,
    @CatEDesc nvarchar(255) = NULL,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [MainCategories] WHERE Cat_ADesc = @CatADesc AND CompID = @CompID AND BranchID = @BranchID)
        RETURN -1;
    INSERT INTO [MainCategories] (Cat_ID, Cat_ADesc, Cat_EDesc, CompID, BranchID)
    VALUES (@CatID, @CatADesc, @CatEDesc, @CompID, @BranchID);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_MainCategory]
    @CatID int,
    @BranchID int,
    @CatADesc nvarchar(255),
    @CatEDesc nvarchar(255),
    @CompID int = NULL
AS
BEGIN
    UPDATE MainCategories SET Cat_ADesc = @CatADesc, Cat_EDesc = @CatEDesc WHERE Cat_ID = @CatID AND CompID = @CompID AND BranchID = @BranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_MainCategory]
    @CatID int = NULL,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    DELETE FROM [MainCategories] WHERE Cat_ID = @CatID AND CompID = @CompID AND BranchID = @BranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_MainCategoryInformations_ByID]
    @CatID int = NULL,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    SELECT * FROM [MainCategories] WHERE Cat_ID = @CatID AND CompID = @CompID AND BranchID = @BranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_MainCategoryInformations]
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    SELECT * FROM [MainCategories] WHERE CompID = @CompID AND BranchID = @BranchID ORDER BY Cat_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_MainCategory]
    @CatID int OUTPUT,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    SELECT @CatID = ISNULL(MAX(Cat_ID), 0) FROM [MainCategories] WHERE CompID = @CompID AND BranchID = @BranchID;
    SELECT @CatID;
END

GO
CREATE PROCEDURE [dbo].[SP_CheckMainCategoryChild]
    @MainCatNo int,
    @CompID int,
    @BranchID int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [SubCategories] WHERE MainCategory_ID = @MainCatNo AND CompID = @CompID AND BranchID = @BranchID)
        RETURN 1;
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_UserGroup]
    @UserGroup_ID int = NULL,
    @UserGroup_ADesc nvarchar(255) = NULL,
    @UserGroup_EDesc nvarchar(255) = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [UserGroups] WHERE UserGroup_ADesc = @UserGroup_ADesc)
        RETURN -1;
    INSERT INTO [UserGroups] (UserGroup_ID, UserGroup_ADesc, UserGroup_EDesc)
    VALUES (@UserGroup_ID, @UserGroup_ADesc, @UserGroup_EDesc);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_UserGroup]
    @UserGroupID int,
    @UserGroupADesc nvarchar(255),
    @UserGroupEDesc nvarchar(255)
AS
BEGIN
    UPDATE UserGroups SET UserGroup_ADesc = @UserGroupADesc, UserGroup_EDesc = @UserGroupEDesc WHERE UserGroup_ID = @UserGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_UserGroup]
    @UserGroupID int
AS
BEGIN
    DELETE FROM UserGroups WHERE UserGroup_ID = @UserGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_UserGroupsInformations_ByID]
    @UserGroupID int
AS
BEGIN
    SELECT * FROM UserGroups WHERE UserGroup_ID = @UserGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_UserGroupsInformations]
AS
BEGIN
    -- Callers read the columns by position: number, Arabic name, English name.
    SELECT UserGroup_ID, UserGroup_ADesc, UserGroup_EDesc, CompID, BranchID FROM [UserGroups] ORDER BY UserGroup_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_UserGroup]
    @UserGroupID int OUTPUT
AS
BEGIN
    -- The last number: the user groups' card adds one for a new group.
    SELECT @UserGroupID = ISNULL(MAX(UserGroup_ID), 0) FROM [UserGroups];
    SELECT @UserGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_CheckUserGroupChild]
    @MainCatNo int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [Users] WHERE User_Group_No = @MainCatNo)
        RETURN 1;
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_ActiveGroup]
    @ActiveGroupID int = NULL,
    @ActiveGroupAName nvarchar(255) = NULL,
    @ActiveGroupEName nvarchar(255) = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [ActiveGroups] WHERE ActiveGroup_AName = @ActiveGroupAName)
        RETURN -1;
    INSERT INTO [ActiveGroups] (ActiveGroup_ID, ActiveGroup_AName, ActiveGroup_EName)
    VALUES (@ActiveGroupID, @ActiveGroupAName, @ActiveGroupEName);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_ActiveGroup]
    @ActiveGroupID int = NULL,
    @ActiveGroupAName nvarchar(255) = NULL,
    @ActiveGroupEName nvarchar(255) = NULL
AS
BEGIN
    UPDATE [ActiveGroups] SET ActiveGroup_AName = @ActiveGroupAName, ActiveGroup_EName = @ActiveGroupEName
    WHERE ActiveGroup_ID = @ActiveGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_ActiveGroup]
    @ActiveGroupID int = NULL
AS
BEGIN
    DELETE FROM [ActiveGroups] WHERE ActiveGroup_ID = @ActiveGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_ActiveGroupsInformations_ByID]
    @ActiveGroupID int = NULL
AS
BEGIN
    SELECT * FROM [ActiveGroups] WHERE ActiveGroup_ID = @ActiveGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_ActiveGroupsInformations]
AS
BEGIN
    SELECT * FROM [ActiveGroups] ORDER BY ActiveGroup_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_ActiveGroup]
    @ActiveGroupID int OUTPUT
AS
BEGIN
    SELECT @ActiveGroupID = ISNULL(MAX(ActiveGroup_ID), 0) + 1 FROM [ActiveGroups];
    SELECT @ActiveGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_Bank]
    @BankID int = NULL,
    @BankAName nvarchar(255) = NULL,
    @BankEName nvarchar(255) = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [Banks] WHERE Bank_AName = @BankAName)
        RETURN -1;
    INSERT INTO [Banks] (Bank_ID, Bank_AName, Bank_EName)
    VALUES (@BankID, @BankAName, @BankEName);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_Bank]
    @BankID int = NULL,
    @BankAName nvarchar(255) = NULL,
    @BankEName nvarchar(255) = NULL
AS
BEGIN
    UPDATE [Banks] SET Bank_AName = @BankAName, Bank_EName = @BankEName
    WHERE Bank_ID = @BankID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_Bank]
    @BankID int = NULL
AS
BEGIN
    DELETE FROM [Banks] WHERE Bank_ID = @BankID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_BankInformations_ByID]
    @BankID int = NULL
AS
BEGIN
    SELECT * FROM [Banks] WHERE Bank_ID = @BankID;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_BankInformations]
AS
BEGIN
    SELECT * FROM [Banks] ORDER BY Bank_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_Bank]
    @BankID int OUTPUT
AS
BEGIN
    SELECT @BankID = ISNULL(MAX(Bank_ID), 0) FROM [Banks];
    SELECT @BankID;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_BankBranch]
    @BankBranchID int = NULL,
    @BankNo int = NULL,
    @BankBranchAName nvarchar(255) = NULL,
    @BankBranchEName nvarchar(255) = NULL,
    @BankBranchAdress nvarchar(255) = NULL,
    @BankBranchTel nvarchar(255) = NULL,
    @BankBranchFax nvarchar(255) = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [BankBranches] WHERE Bank_Branch_AName = @BankBranchAName)
        RETURN -1;
    INSERT INTO [BankBranches] (Bank_Branch_ID, Bank_No, Bank_Branch_AName, Bank_Branch_EName, Bank_Branch_Address, Bank_Branch_Tel, Bank_Branch_Fax)
    VALUES (@BankBranchID, @BankNo, @BankBranchAName, @BankBranchEName, @BankBranchAdress, @BankBranchTel, @BankBranchFax);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_BankBranch]
    @BankBranchID int = NULL,
    @BankNo int = NULL,
    @BankBranchAName nvarchar(255) = NULL,
    @BankBranchEName nvarchar(255) = NULL,
    @BankBranchAdress nvarchar(255) = NULL,
    @BankBranchTel nvarchar(255) = NULL,
    @BankBranchFax nvarchar(255) = NULL
AS
BEGIN
    UPDATE [BankBranches] SET Bank_No = @BankNo, Bank_Branch_AName = @BankBranchAName, Bank_Branch_EName = @BankBranchEName, Bank_Branch_Address = @BankBranchAdress, Bank_Branch_Tel = @BankBranchTel, Bank_Branch_Fax = @BankBranchFax
    WHERE Bank_Branch_ID = @BankBranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_BankBranch]
    @BankBranchID int = NULL
AS
BEGIN
    DELETE FROM [BankBranches] WHERE Bank_Branch_ID = @BankBranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_BankBranchInformations_ByID]
    @BankBranchID int = NULL
AS
BEGIN
    SELECT * FROM [BankBranches] WHERE Bank_Branch_ID = @BankBranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_BankBranchInformations]
AS
BEGIN
    SELECT * FROM [BankBranches] ORDER BY Bank_Branch_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_BankBranch]
    @BankBranchID int OUTPUT
AS
BEGIN
    SELECT @BankBranchID = ISNULL(MAX(Bank_Branch_ID), 0) FROM [BankBranches];
    SELECT @BankBranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_BankBranches_ByBankID]
    @BankID int
AS
BEGIN
    -- The branch's key and name first: frm_BankBranch's tree and FillBankBranchCombo read columns 0 and 1.
    SELECT Bank_Branch_ID, Bank_Branch_AName, Bank_Branch_EName, Bank_No, Bank_Branch_Address, Bank_Branch_Tel, Bank_Branch_Fax, BankAcc
    FROM BankBranches WHERE Bank_No = @BankID ORDER BY Bank_Branch_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_Cities]
    @CitiesID int = NULL,
    @CitiesAName nvarchar(255) = NULL,
    @CitiesEName nvarchar(255) = NULL,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [Tbl_Cities] WHERE ArName = @CitiesAName AND CompID = @CompID AND BranchID = @BranchID)
        RETURN -1;
    INSERT INTO [Tbl_Cities] (ID, ArName, EnName, CompID, BranchID)
    VALUES (@CitiesID, @CitiesAName, @CitiesEName, @CompID, @BranchID);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_Cities]
    @CitiesID int = NULL,
    @CitiesAName nvarchar(255) = NULL,
    @CitiesEName nvarchar(255) = NULL,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    UPDATE [Tbl_Cities] SET ArName = @CitiesAName, EnName = @CitiesEName
    WHERE ID = @CitiesID AND CompID = @CompID AND BranchID = @BranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_Cities]
    @CitiesID int = NULL,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    DELETE FROM [Tbl_Cities] WHERE ID = @CitiesID AND CompID = @CompID AND BranchID = @BranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_CitiesInformations_ByID]
    @CitiesID int = NULL,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    SELECT * FROM [Tbl_Cities] WHERE ID = @CitiesID AND CompID = @CompID AND BranchID = @BranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_CitiesInformations]
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    SELECT * FROM [Tbl_Cities] WHERE CompID = @CompID AND BranchID = @BranchID ORDER BY ID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_Cities]
    @CitiesID int OUTPUT,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    SELECT @CitiesID = ISNULL(MAX(ID), 0) FROM [Tbl_Cities] WHERE CompID = @CompID AND BranchID = @BranchID;
    SELECT @CitiesID;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_Ckeck_Master]
    @CheckMasterID int = NULL,
    @BankNo int = NULL,
    @BankBranchNo int = NULL,
    @AccountNo nvarchar(255) = NULL,
    @ReceiptDate datetime = NULL,
    @FirstCheckNo nvarchar(255) = NULL,
    @LastCheckNo nvarchar(255) = NULL
AS
BEGIN
    INSERT INTO [Check_Master] (Check_Master_ID, Bank_No, Bank_Branch_No, Account_No, Receipt_Date, First_Check_No, Last_Check_No)
    VALUES (@CheckMasterID, @BankNo, @BankBranchNo, @AccountNo, @ReceiptDate, @FirstCheckNo, @LastCheckNo);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_Ckeck_Master]
    @CheckMasterID int = NULL,
    @BankNo int = NULL,
    @BankBranchNo int = NULL,
    @AccountNo nvarchar(255) = NULL,
    @ReceiptDate datetime = NULL,
    @FirstCheckNo nvarchar(255) = NULL,
    @LastCheckNo nvarchar(255) = NULL
AS
BEGIN
    UPDATE [Check_Master] SET Bank_No = @BankNo, Bank_Branch_No = @BankBranchNo, Account_No = @AccountNo, Receipt_Date = @ReceiptDate, First_Check_No = @FirstCheckNo, Last_Check_No = @LastCheckNo
    WHERE Check_Master_ID = @CheckMasterID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_Ckeck_Master]
    @CheckMasterID int = NULL
AS
BEGIN
    DELETE FROM [Check_Master] WHERE Check_Master_ID = @CheckMasterID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_Ckeck_Master_ByID]
    @CheckMasterID int = NULL
AS
BEGIN
    SELECT * FROM [Check_Master] WHERE Check_Master_ID = @CheckMasterID;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_Ckeck_MasterInformations]
AS
BEGIN
    SELECT * FROM [Check_Master] ORDER BY Check_Master_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_Ckeck_Master]
    @CheckMasterID int OUTPUT
AS
BEGIN
    SELECT @CheckMasterID = ISNULL(MAX(Check_Master_ID), 0) + 1 FROM [Check_Master];
    SELECT @CheckMasterID;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_CheckDetails]
    @CheckDetailsID int,
    @CheckMasterNo int,
    @CheckNo nvarchar(255),
    @ChekStatus int,
    @Notes nvarchar(255)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM Check_Details WHERE Check_Master_No = @CheckMasterNo AND Check_No = @CheckNo)
        RETURN -1;
    INSERT INTO Check_Details (Check_Details_ID, Check_Master_No, Check_No, Chek_Status, Notes)
    VALUES (@CheckDetailsID, @CheckMasterNo, @CheckNo, @ChekStatus, @Notes);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_CheckDetails]
    @CheckDetailsID int,
    @CheckMasterNo int,
    @ChekStatus int,
    @Notes nvarchar(255)
AS
BEGIN
    UPDATE Check_Details SET Chek_Status = @ChekStatus, Notes = @Notes WHERE Check_Details_ID = @CheckDetailsID AND Check_Master_No = @CheckMasterNo;
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_ContractGroup]
    @CustGroupID int = NULL,
    @CustGroupName nvarchar(255) = NULL,
    @CustGroupNameEng nvarchar(255) = NULL,
    @CustGroupStatus int = NULL,
    @CustGroupDiscount float = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [ContractGroups] WHERE Cust_Group_Name = @CustGroupName)
        RETURN -1;
    INSERT INTO [ContractGroups] (Cust_Group_ID, Cust_Group_Name, Cust_Group_NameEng, Cust_Group_Status, Cust_Group_Discount)
    VALUES (@CustGroupID, @CustGroupName, @CustGroupNameEng, @CustGroupStatus, @CustGroupDiscount);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_ContractGroup]
    @CustGroupID int = NULL,
    @CustGroupName nvarchar(255) = NULL,
    @CustGroupNameEng nvarchar(255) = NULL,
    @CustGroupStatus int = NULL,
    @CustGroupDiscount float = NULL
AS
BEGIN
    UPDATE [ContractGroups] SET Cust_Group_Name = @CustGroupName, Cust_Group_NameEng = @CustGroupNameEng, Cust_Group_Status = @CustGroupStatus, Cust_Group_Discount = @CustGroupDiscount
    WHERE Cust_Group_ID = @CustGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_ContractGroups]
    @CustGroupID int = NULL
AS
BEGIN
    DELETE FROM [ContractGroups] WHERE Cust_Group_ID = @CustGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_ContractGroup_ByID]
    @CustGroupID int = NULL
AS
BEGIN
    SELECT * FROM [ContractGroups] WHERE Cust_Group_ID = @CustGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_ContractGroupInformations]
AS
BEGIN
    SELECT * FROM [ContractGroups] ORDER BY Cust_Group_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_ContractGroup]
    @CustGroupID int OUTPUT
AS
BEGIN
    SELECT @CustGroupID = ISNULL(MAX(Cust_Group_ID), 0) FROM [ContractGroups];
    SELECT @CustGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_CheckContractGroupChild]
    @CustGrpID int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM Customers WHERE Cust_Grp_No = @CustGrpID)
        RETURN 1;
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_CustomerGroup]
    @CustGroupID int = NULL,
    @CustGroupName nvarchar(255) = NULL,
    @CustGroupNameEng nvarchar(255) = NULL,
    @CustGroupStatus int = NULL,
    @CustGroupDiscount float = NULL,
    @IsSyriaCust bit = NULL,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [CustomersGroups] WHERE Cust_Group_Name = @CustGroupName AND CompID = @CompID AND BranchID = @BranchID)
        RETURN -1;
    INSERT INTO [CustomersGroups] (Cust_Group_ID, Cust_Group_Name, Cust_Group_NameEng, Cust_Group_Status, Cust_Group_Discount, IsSyriaCust, CompID, BranchID)
    VALUES (@CustGroupID, @CustGroupName, @CustGroupNameEng, @CustGroupStatus, @CustGroupDiscount, @IsSyriaCust, @CompID, @BranchID);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_CustomerGroup]
    @CustGroupID int = NULL,
    @CustGroupName nvarchar(255) = NULL,
    @CustGroupNameEng nvarchar(255) = NULL,
    @CustGroupStatus int = NULL,
    @CustGroupDiscount float = NULL,
    @IsSyriaCust bit = NULL,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    UPDATE [CustomersGroups] SET Cust_Group_Name = @CustGroupName, Cust_Group_NameEng = @CustGroupNameEng, Cust_Group_Status = @CustGroupStatus, Cust_Group_Discount = @CustGroupDiscount, IsSyriaCust = @IsSyriaCust
    WHERE Cust_Group_ID = @CustGroupID AND CompID = @CompID AND BranchID = @BranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_CustomerGroup]
    @CustGroupID int = NULL,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    DELETE FROM [CustomersGroups] WHERE Cust_Group_ID = @CustGroupID AND CompID = @CompID AND BranchID = @BranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_CustomerGroup_ByID]
    @CustGroupID int = NULL,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    SELECT * FROM [CustomersGroups] WHERE Cust_Group_ID = @CustGroupID AND CompID = @CompID AND BranchID = @BranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_CustomerGroupInformations]
    @CompId int,
    @BranchID int
AS
BEGIN
    SELECT * FROM CustomersGroups WHERE CompID = @CompId AND BranchID = @BranchID ORDER BY Cust_Group_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_CustomerGroup]
    @CustGroupID int OUTPUT,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    SELECT @CustGroupID = ISNULL(MAX(Cust_Group_ID), 0) FROM [CustomersGroups] WHERE CompID = @CompID AND BranchID = @BranchID;
    SELECT @CustGroupID;
END

GO
CREATE PROCEDURE [dbo].[SP_CheckCustomerGroupChild]
    @CustGrpID int,
    @CompID int,
    @BranchID int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [Customers] WHERE Cust_Grp_No = @CustGrpID AND CompID = @CompID AND BranchID = @BranchID)
        RETURN 1;
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_CustomerGroup_Status]
AS
BEGIN
    SELECT * FROM CustomersGroups_Status ORDER BY CustGrp_Status_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_Currency]
    @CurID int = NULL,
    @CurName nvarchar(255) = NULL,
    @CurCode nvarchar(50) = NULL,
    @CurConvertValue float = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [Currency] WHERE Cur_Name = @CurName)
        RETURN -1;
    INSERT INTO [Currency] (Cur_ID, Cur_Name, Cur_Code, Cur_Convert_Value)
    VALUES (@CurID, @CurName, @CurCode, @CurConvertValue);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_Currency]
    @CurID int = NULL,
    @CurName nvarchar(255) = NULL,
    @CurCode nvarchar(50) = NULL,
    @CurConvertValue float = NULL
AS
BEGIN
    UPDATE [Currency] SET Cur_Name = @CurName, Cur_Code = @CurCode, Cur_Convert_Value = @CurConvertValue
    WHERE Cur_ID = @CurID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_Currency]
    @CurID int = NULL
AS
BEGIN
    DELETE FROM [Currency] WHERE Cur_ID = @CurID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_CurrencyInformations_ByID]
    @CurID int = NULL
AS
BEGIN
    SELECT * FROM [Currency] WHERE Cur_ID = @CurID;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_CurrencyInformations]
AS
BEGIN
    SELECT * FROM [Currency] ORDER BY Cur_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_Crrency]
    @CurID int OUTPUT
AS
BEGIN
    SELECT @CurID = ISNULL(MAX(Cur_ID), 0) FROM [Currency];
    SELECT @CurID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_Crrency2]
    @CurID int OUTPUT
AS
BEGIN
    SELECT @CurID = ISNULL(MAX(CurrencyID), 0) FROM CurrencySetting;
    SELECT @CurID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_Currency_CodeInformations]
AS
BEGIN
    SELECT Cur_ID, Cur_Code, Cur_Name, Cur_Convert_Value FROM Currency ORDER BY Cur_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_Store]
    @StoreID int = NULL,
    @StoreAName nvarchar(255) = NULL,
    @StoreEName nvarchar(255) = NULL,
    @StoreAddress nvarchar(255) = NULL,
    @StorePhone1 nvarchar(255) = NULL,
    @StorePhone2 nvarchar(255) = NULL,
    @StoreNotes nvarchar(255) = NULL,
    @SalesStore bit = NULL,
    @PurchasesStore bit = NULL,
    @CostAccount nvarchar(255) = NULL,
    @CompID int = NULL,
    @BranchNo int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [Stores] WHERE Store_AName = @StoreAName AND CompID = @CompID AND BranchNo = @BranchNo)
        RETURN -1;
    INSERT INTO [Stores] (Store_ID, Store_AName, Store_EName, Store_Address, Store_Phone1, Store_Phone2, Store_Notes, SalesStore, PurchasesStore, CostAccount, CompID, BranchNo, BranchID)
    VALUES (@StoreID, @StoreAName, @StoreEName, @StoreAddress, @StorePhone1, @StorePhone2, @StoreNotes, @SalesStore, @PurchasesStore, @CostAccount, @CompID, @BranchNo, @BranchNo);
    RETURN 1;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_Store]
    @StoreID int = NULL,
    @StoreAName nvarchar(255) = NULL,
    @StoreEName nvarchar(255) = NULL,
    @StoreAddress nvarchar(255) = NULL,
    @StorePhone1 nvarchar(255) = NULL,
    @StorePhone2 nvarchar(255) = NULL,
    @StoreNotes nvarchar(255) = NULL,
    @SalesStore bit = NULL,
    @PurchasesStore bit = NULL,
    @CostAccount nvarchar(255) = NULL,
    @CompID int = NULL,
    @BranchNo int = NULL
AS
BEGIN
    UPDATE [Stores] SET Store_AName = @StoreAName, Store_EName = @StoreEName, Store_Address = @StoreAddress, Store_Phone1 = @StorePhone1, Store_Phone2 = @StorePhone2, Store_Notes = @StoreNotes, SalesStore = @SalesStore, PurchasesStore = @PurchasesStore, CostAccount = @CostAccount
    WHERE Store_ID = @StoreID AND CompID = @CompID AND BranchNo = @BranchNo;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_Store]
    @StoreID int,
    @CompID int,
    @BranchNo int
AS
BEGIN
    DELETE FROM Stores WHERE Store_ID = @StoreID AND CompID = @CompID AND BranchNo = @BranchNo;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_StoreInformations_ByID]
    @CompID int,
    @BranchID int,
    @StoreID int
AS
BEGIN
    SELECT * FROM Stores WHERE Store_ID = @StoreID AND CompID = @CompID AND BranchNo = @BranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_SelectAll_StoreInformations]
    @CompID int,
    @BranchID int
AS
BEGIN
    SELECT * FROM Stores WHERE CompID = @CompID AND BranchNo = @BranchID ORDER BY Store_ID;
END

GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_Store]
    @StoreID int OUTPUT,
    @CompID int,
    @BranchID int
AS
BEGIN
    SELECT @StoreID = ISNULL(MAX(Store_ID), 0) FROM Stores WHERE CompID = @CompID AND BranchNo = @BranchID;
    SELECT @StoreID;
END

GO
CREATE PROCEDURE [dbo].[SP_CheckStoreChild]
    @StoreNo int
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [MultiStoreQuantity] WHERE StoreNo = @StoreNo)
        RETURN 1;
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_Supplier]
    @SupID int = NULL,
    @SupName nvarchar(255) = NULL,
    @SupAddress nvarchar(255) = NULL,
    @SupPhone1 nvarchar(255) = NULL,
    @SupPhone2 nvarchar(255) = NULL,
    @SupFax nvarchar(255) = NULL,
    @SupEmail nvarchar(255) = NULL,
    @Notes nvarchar(255) = NULL,
    @ContactName nvarchar(255) = NULL,
    @ContactSSN nvarchar(255) = NULL,
    @ContactMobile nvarchar(255) = NULL,
    @ContactEmail nvarchar(255) = NULL,
    @Sup_UnderTax bit = NULL,
    @Sup_TaxNumber nvarchar(255) = NULL,
    @DebtRoof float = NULL,
    @DebtCount int = NULL,
    @ShowUnbiddenValue int = NULL,
    @CompID int = NULL,
    @BranchID int = NULL,
    @AccSupId nvarchar(255)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [Suppliers] WHERE Sup_Name = @SupName AND CompID = @CompID AND BranchID = @BranchID)
        RETURN -1;
    INSERT INTO [Suppliers] (Sup_ID, Sup_Name, Sup_Address, Sup_Phone1, Sup_Phone2, Sup_Fax, Sup_Email, Notes, Contact_Name, Contact_SSN, Contact_Mobile, Contact_Email, Sup_UnderTax, Sup_TaxNumber, DebtRoof, DebtCount, ShowUnbiddenValue, CompID, BranchID, Acc)
    VALUES (@SupID, @SupName, @SupAddress, @SupPhone1, @SupPhone2, @SupFax, @SupEmail, @Notes, @ContactName, @ContactSSN, @ContactMobile, @ContactEmail, @Sup_UnderTax, @Sup_TaxNumber, @DebtRoof, @DebtCount, @ShowUnbiddenValue, @CompID, @BranchID, @AccSupId);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_Supplier]
    @SupID int = NULL,
    @SupName nvarchar(255) = NULL,
    @SupAddress nvarchar(255) = NULL,
    @SupPhone1 nvarchar(255) = NULL,
    @SupPhone2 nvarchar(255) = NULL,
    @SupFax nvarchar(255) = NULL,
    @SupEmail nvarchar(255) = NULL,
    @Notes nvarchar(255) = NULL,
    @ContactName nvarchar(255) = NULL,
    @ContactSSN nvarchar(255) = NULL,
    @ContactMobile nvarchar(255) = NULL,
    @ContactEmail nvarchar(255) = NULL,
    @Sup_UnderTax bit = NULL,
    @Sup_TaxNumber nvarchar(255) = NULL,
    @DebtRoof float = NULL,
    @DebtCount int = NULL,
    @ShowUnbiddenValue int = NULL,
    @CompID int = NULL,
    @BranchID int = NULL
AS
BEGIN
    UPDATE [Suppliers] SET Sup_Name = @SupName, Sup_Address = @SupAddress, Sup_Phone1 = @SupPhone1, Sup_Phone2 = @SupPhone2, Sup_Fax = @SupFax, Sup_Email = @SupEmail, Notes = @Notes, Contact_Name = @ContactName, Contact_SSN = @ContactSSN, Contact_Mobile = @ContactMobile, Contact_Email = @ContactEmail, Sup_UnderTax = @Sup_UnderTax, Sup_TaxNumber = @Sup_TaxNumber, DebtRoof = @DebtRoof, DebtCount = @DebtCount, ShowUnbiddenValue = @ShowUnbiddenValue
    WHERE Sup_ID = @SupID AND CompID = @CompID AND BranchID = @BranchID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_Supplier]
    @CompID int,
    @BranchNo int,
    @SupID int
AS
BEGIN
    DELETE FROM Suppliers WHERE Sup_ID = @SupID AND CompID = @CompID AND BranchID = @BranchNo;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_SupplierInformations_ByID]
    @CompID int,
    @BranchNo int,
    @SupID int
AS
BEGIN
    SELECT * FROM Suppliers WHERE Sup_ID = @SupID AND CompID = @CompID AND BranchID = @BranchNo;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_GroupBilliard_Table]
    @R_RoomID int = NULL,
    @GroupName nvarchar(255) = NULL,
    @GroupBarcode nvarchar(255) = NULL,
    @R_ImageTable nvarchar(255) = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [GroupBilliards_Table] WHERE GroupName = @GroupName)
        RETURN -1;
    INSERT INTO [GroupBilliards_Table] (R_RoomID, GroupName, GroupBarcode, R_ImageTable)
    VALUES (@R_RoomID, @GroupName, @GroupBarcode, @R_ImageTable);
    RETURN 1;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_GroupBilliard_Table]
    @R_RoomID int = NULL,
    @GroupName nvarchar(255) = NULL,
    @GroupBarcode nvarchar(255) = NULL,
    @R_ImageTable nvarchar(255) = NULL
AS
BEGIN
    UPDATE [GroupBilliards_Table] SET GroupName = @GroupName, GroupBarcode = @GroupBarcode, R_ImageTable = @R_ImageTable
    WHERE R_RoomID = @R_RoomID;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_PointInformation]
    @PointAName nvarchar(255) = NULL,
    @PointEName nvarchar(255) = NULL,
    @PointStatus int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM [PointInformation] WHERE Point_AName = @PointAName)
        RETURN -1;
    DECLARE @PointID int;
    SELECT @PointID = ISNULL(MAX(Point_ID), 0) + 1 FROM [PointInformation];
    INSERT INTO [PointInformation] (Point_ID, Point_AName, Point_EName, Point_Status)
    VALUES (@PointID, @PointAName, @PointEName, @PointStatus);
    RETURN 0;
END

GO
CREATE PROCEDURE [dbo].[SP_Update_PointInformation]
    @PointID int = NULL,
    @PointAName nvarchar(255) = NULL,
    @PointEName nvarchar(255) = NULL,
    @PointStatus int = NULL
AS
BEGIN
    UPDATE [PointInformation] SET Point_AName = @PointAName, Point_EName = @PointEName, Point_Status = @PointStatus
    WHERE Point_ID = @PointID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_PointInformation]
    @PointID int = NULL
AS
BEGIN
    DELETE FROM [PointInformation] WHERE Point_ID = @PointID;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_IncomingVoucher_Master]
    @IncomVouchMSrl int = NULL,
    @StoreNo int = NULL,
    @UserNo int = NULL,
    @IncomVouchDate datetime = NULL,
    @@Notes nvarchar(255) = NULL
AS
BEGIN
    DECLARE @IncomVouchMID int;
    SELECT @IncomVouchMID = ISNULL(MAX(IncomVouch_M_ID), 0) + 1 FROM [IncomingVoucher_Master];
    INSERT INTO [IncomingVoucher_Master] (IncomVouch_M_ID, IncomVouch_M_Srl, Store_No, User_No, IncomVouch_Date, Notes)
    VALUES (@IncomVouchMID, @IncomVouchMSrl, @StoreNo, @UserNo, @IncomVouchDate, @@Notes);
END

GO
CREATE PROCEDURE [dbo].[SP_Update_IncomingVoucher_Master]
    @IncomVouchMID int = NULL,
    @StoreNo int = NULL,
    @UserNo int = NULL,
    @IncomVouchDate datetime = NULL,
    @@Notes nvarchar(255) = NULL
AS
BEGIN
    UPDATE [IncomingVoucher_Master] SET Store_No = @StoreNo, User_No = @UserNo, IncomVouch_Date = @IncomVouchDate, Notes = @@Notes
    WHERE IncomVouch_M_ID = @IncomVouchMID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_IncomingVoucher_Master]
    @IncomVouchMID int = NULL
AS
BEGIN
    DELETE FROM [IncomingVoucher_Master] WHERE IncomVouch_M_ID = @IncomVouchMID;
END

GO
CREATE PROCEDURE [dbo].[SP_AddNew_IncomingVoucher_Detail]
    @IncomVouchMNo int = NULL,
    @ProductNo int = NULL,
    @ProductQnty float = NULL,
    @ProductPrice float = NULL,
    @ProductTotalPrice float = NULL,
    @ProductExpireDate datetime = NULL
AS
BEGIN
    DECLARE @IncomVouchDID int;
    SELECT @IncomVouchDID = ISNULL(MAX(IncomVouch_D_ID), 0) + 1 FROM [IncomingVoucher_Detail];
    INSERT INTO [IncomingVoucher_Detail] (IncomVouch_D_ID, IncomVouch_M_No, Product_No, Product_Qnty, Product_Price, Product_Total_Price, Product_Expire_Date)
    VALUES (@IncomVouchDID, @IncomVouchMNo, @ProductNo, @ProductQnty, @ProductPrice, @ProductTotalPrice, @ProductExpireDate);
END

GO
CREATE PROCEDURE [dbo].[SP_Update_IncomingVoucher_Detail]
    @IncomVouchDID int = NULL,
    @IncomVouchMNo int = NULL,
    @ProductNo int = NULL,
    @ProductQnty float = NULL,
    @ProductPrice float = NULL,
    @ProductTotalPrice float = NULL,
    @ProductExpireDate datetime = NULL
AS
BEGIN
    UPDATE [IncomingVoucher_Detail] SET IncomVouch_M_No = @IncomVouchMNo, Product_No = @ProductNo, Product_Qnty = @ProductQnty, Product_Price = @ProductPrice, Product_Total_Price = @ProductTotalPrice, Product_Expire_Date = @ProductExpireDate
    WHERE IncomVouch_D_ID = @IncomVouchDID;
END

GO
CREATE PROCEDURE [dbo].[SP_Delete_IncomingVoucher_Detail]
    @IncomVouchDID int = NULL
AS
BEGIN
    DELETE FROM [IncomingVoucher_Detail] WHERE IncomVouch_D_ID = @IncomVouchDID;
END

GO
CREATE PROCEDURE [dbo].[SP_Select_IncomVouch_M_Information]
AS
BEGIN
    SELECT * FROM IncomingVoucher_Master ORDER BY IncomVouch_M_ID;
END

GO

-- First-run wizard (frm_DbName -> Branchs.InsertData): the local branch row. The wizard passes
-- the business kind ("superdemo"/"restdemo") as @DBName and the new database's name as @CompNote.
CREATE PROCEDURE [dbo].[SP_InsertData]
    @DBName nvarchar(255) = NULL,
    @ComputerName nvarchar(255) = NULL,
    @CompNote nvarchar(255) = NULL,
    @IPAdress nvarchar(255) = NULL
AS
BEGIN
    DELETE FROM Branchs WHERE CompID = 1 AND BranchNo = 1;
    -- No server password is known at install: Pass is empty text, which the login decrypts once
    -- the company has more than one branch. The wizard passes the database's name as @CompNote;
    -- the branch note is that name too (the company step takes it as the database to back up).
    INSERT INTO Branchs (BranchNo, CompID, BranchNameAr, BranchNameEn, BranchNote, CompNote, DBName, IPAdress, Pass, LocalBranch,
                         BranchType, SalesStore, PurchasesStore, AdmainPoint, AlterNativePoint, IsConnected)
    VALUES (1, 1, @ComputerName, @ComputerName, @CompNote, @CompNote, @DBName, @IPAdress, N'', 1, 1, 1, 1, 1, 1, 0);
END
GO
-- Customers (CustomerData): RETURN 0 saved, -1 the name is already used.
CREATE PROCEDURE [dbo].[SP_AddNew_Customer]
    @CustID int = NULL, @CustGrpNo int = NULL, @CustSSN nvarchar(255) = NULL, @CustName nvarchar(255) = NULL,
    @CustPhone nvarchar(255) = NULL, @CustFax nvarchar(255) = NULL, @CustAddress nvarchar(255) = NULL, @CustEmail nvarchar(255) = NULL,
    @Notes nvarchar(255) = NULL, @ContactPerson nvarchar(255) = NULL, @ContactSSN nvarchar(255) = NULL, @ContactMobile nvarchar(255) = NULL,
    @ContactEmail nvarchar(255) = NULL, @CustMax float = NULL, @CustStatusNo int = NULL, @Discount float = NULL, @CustPayType int = NULL,
    @NeedStamp bit = NULL, @TaxType int = NULL, @PriceType int = NULL, @ClientID int = NULL, @RegisterDate datetime = NULL,
    @PointsCard nvarchar(255) = NULL, @StartDate datetime = NULL, @EndDate datetime = NULL, @CustPhone2 nvarchar(255) = NULL,
    @CityID int = NULL, @RegionID int = NULL, @BranchID int = NULL, @ExpirationCard nvarchar(255) = NULL, @CVV2 nvarchar(255) = NULL,
    @country int = NULL, @ZIP_ID int = NULL, @ApiVendorId int = NULL, @BranchIDCallCenter int = NULL, @CompID int = NULL,
    @PWD nvarchar(255) = NULL, @CustLang int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM Customers WHERE Cust_Name = @CustName AND CompID = @CompID AND BranchID = @BranchID)
        RETURN -1;
    INSERT INTO Customers (Cust_ID, Cust_Grp_No, Cust_SSN, Cust_Name, Cust_Phone, Cust_Fax, Cust_Address, Cust_Email, Notes,
        Contact_Person, Contact_SSN, Contact_Mobile, Contact_Email, Cust_Max, Cust_Status_No, Discount, Cust_Pay_Type, NeedStamp,
        TaxType, PriceType, Client_Identifier_ID, Register_Date, PointsCard, StartDate, EndDate, Phone2, CityID, RegionID, BranchID,
        ExpirationCard, CVV2, country_ID, ZIP_ID, ApiVendor_id, BranchIDCallCenter, CompID, Password, CustLang)
    VALUES (@CustID, @CustGrpNo, @CustSSN, @CustName, @CustPhone, @CustFax, @CustAddress, @CustEmail, @Notes,
        @ContactPerson, @ContactSSN, @ContactMobile, @ContactEmail, @CustMax, @CustStatusNo, @Discount, @CustPayType, @NeedStamp,
        @TaxType, @PriceType, @ClientID, @RegisterDate, @PointsCard, @StartDate, @EndDate, @CustPhone2, @CityID, @RegionID, @BranchID,
        @ExpirationCard, @CVV2, @country, @ZIP_ID, @ApiVendorId, @BranchIDCallCenter, @CompID, @PWD, @CustLang);
    RETURN 0;
END
GO
CREATE PROCEDURE [dbo].[SP_Update_Customer]
    @CustID int = NULL, @CustGrpNo int = NULL, @CustSSN nvarchar(255) = NULL, @CustName nvarchar(255) = NULL,
    @CustPhone nvarchar(255) = NULL, @CustFax nvarchar(255) = NULL, @CustAddress nvarchar(255) = NULL, @CustEmail nvarchar(255) = NULL,
    @Notes nvarchar(255) = NULL, @ContactPerson nvarchar(255) = NULL, @ContactSSN nvarchar(255) = NULL, @ContactMobile nvarchar(255) = NULL,
    @ContactEmail nvarchar(255) = NULL, @CustMax float = NULL, @CustStatusNo int = NULL, @Discount float = NULL, @CustPayType int = NULL,
    @NeedStamp bit = NULL, @TaxType int = NULL, @Pricetype int = NULL, @ClientID int = NULL, @RegisterDate datetime = NULL,
    @card nvarchar(255) = NULL, @StartDate datetime = NULL, @EndDate datetime = NULL, @CustPhone2 nvarchar(255) = NULL,
    @CityID int = NULL, @RegionID int = NULL, @BranchID int = NULL, @ExpirationCard nvarchar(255) = NULL, @CVV2 nvarchar(255) = NULL,
    @country int = NULL, @ZIP_ID int = NULL, @BranchIDCallCenter int = NULL, @CompID int = NULL, @PWD nvarchar(255) = NULL, @CustLang int = NULL
AS
BEGIN
    UPDATE Customers SET Cust_Grp_No = @CustGrpNo, Cust_SSN = @CustSSN, Cust_Name = @CustName, Cust_Phone = @CustPhone,
        Cust_Fax = @CustFax, Cust_Address = @CustAddress, Cust_Email = @CustEmail, Notes = @Notes, Contact_Person = @ContactPerson,
        Contact_SSN = @ContactSSN, Contact_Mobile = @ContactMobile, Contact_Email = @ContactEmail, Cust_Max = @CustMax,
        Cust_Status_No = @CustStatusNo, Discount = @Discount, Cust_Pay_Type = @CustPayType, NeedStamp = @NeedStamp, TaxType = @TaxType,
        PriceType = @Pricetype, Client_Identifier_ID = @ClientID, Register_Date = @RegisterDate, PointsCard = @card, StartDate = @StartDate,
        EndDate = @EndDate, Phone2 = @CustPhone2, CityID = @CityID, RegionID = @RegionID, ExpirationCard = @ExpirationCard, CVV2 = @CVV2,
        country_ID = @country, ZIP_ID = @ZIP_ID, BranchIDCallCenter = @BranchIDCallCenter, Password = @PWD, CustLang = @CustLang
    WHERE Cust_ID = @CustID AND CompID = @CompID AND BranchID = @BranchID;
END
GO
CREATE PROCEDURE [dbo].[SP_Delete_Customer] @CustID int = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    DELETE FROM Customers WHERE Cust_ID = @CustID AND CompID = @CompID AND BranchID = @BranchID;
END
GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_Customer] @CustID int = NULL OUTPUT, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    SELECT @CustID = ISNULL(MAX(Cust_ID), 0) FROM Customers WHERE CompID = @CompID AND BranchID = @BranchID;
    SELECT @CustID;
END
GO
CREATE PROCEDURE [dbo].[SP_Select_Customer_ByGroupID] @CustGrpNo int = NULL, @CompId int = NULL, @BranchID int = NULL
AS
BEGIN
    SELECT * FROM Customers WHERE Cust_Grp_No = @CustGrpNo AND CompID = @CompId AND BranchID = @BranchID ORDER BY Cust_ID;
END
GO
CREATE PROCEDURE [dbo].[SP_SelectAll_CustomerInformations_HaveCar] @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    SELECT DISTINCT c.* FROM Customers c INNER JOIN CustomerCars cc ON cc.Cust_ID = c.Cust_ID
    WHERE c.CompID = @CompID AND c.BranchID = @BranchID;
END
GO
-- Customer cars (CustomerCarsDataAccess): RETURN 0 saved, -1 the car number is already used.
CREATE PROCEDURE [dbo].[SP_AddNew_CustomerCars]
    @Cust_ID int = NULL, @Cust_CarNumber nvarchar(50) = NULL, @CarOdometer float = NULL, @CarImage varbinary(max) = NULL,
    @Note nvarchar(255) = NULL, @NothingImage bit = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM CustomerCars WHERE Cust_CarNumber = @Cust_CarNumber)
        RETURN -1;
    INSERT INTO CustomerCars (Cust_ID, Cust_CarNumber, CarOdometer, CarImage, Note, CreateDate)
    VALUES (@Cust_ID, @Cust_CarNumber, @CarOdometer, CASE WHEN @NothingImage = 1 THEN NULL ELSE @CarImage END, @Note, GETDATE());
    RETURN 0;
END
GO
CREATE PROCEDURE [dbo].[SP_Update_CustomerCars]
    @Cust_ID int = NULL, @Cust_CarNumber nvarchar(50) = NULL, @CarOdometer float = NULL, @CarImage varbinary(max) = NULL,
    @Note nvarchar(255) = NULL, @NothingImage bit = NULL, @OldCust_CarNumber nvarchar(50) = NULL
AS
BEGIN
    IF @Cust_CarNumber <> @OldCust_CarNumber AND EXISTS (SELECT 1 FROM CustomerCars WHERE Cust_CarNumber = @Cust_CarNumber)
        RETURN -1;
    UPDATE CustomerCars SET Cust_ID = @Cust_ID, Cust_CarNumber = @Cust_CarNumber, CarOdometer = @CarOdometer, Note = @Note,
        CarImage = CASE WHEN @NothingImage = 1 THEN CarImage ELSE @CarImage END
    WHERE Cust_CarNumber = @OldCust_CarNumber;
    RETURN 0;
END
GO
CREATE PROCEDURE [dbo].[SP_SelectAll_CustomerCars_ByCustID] @Cust_ID int = NULL
AS
BEGIN
    SELECT * FROM CustomerCars WHERE Cust_ID = @Cust_ID ORDER BY CreateDate;
END
GO
CREATE PROCEDURE [dbo].[SP_Select_CustomerCar_ByCustIDAndCust_CarNumber] @Cust_ID int = NULL, @Cust_CarNumber nvarchar(50) = NULL
AS
BEGIN
    SELECT * FROM CustomerCars WHERE Cust_ID = @Cust_ID AND Cust_CarNumber = @Cust_CarNumber;
END
GO
CREATE PROCEDURE [dbo].[SP_CustomerID_ByCarNumber] @Cust_CarNumber nvarchar(50) = NULL, @Cust_ID int = NULL OUTPUT
AS
BEGIN
    SELECT @Cust_ID = ISNULL(MAX(Cust_ID), 0) FROM CustomerCars WHERE Cust_CarNumber = @Cust_CarNumber;
    SELECT @Cust_ID;
END
GO
CREATE PROCEDURE [dbo].[SP_CustomerCars_CustomerCarImage_ByCarNumber] @Cust_CarNumber nvarchar(50) = NULL
AS
BEGIN
    SELECT CarImage FROM CustomerCars WHERE Cust_CarNumber = @Cust_CarNumber;
END
GO
CREATE PROCEDURE [dbo].[SP_GetLast_MasterInvoice_CustCarOdometer] @Cust_CarNumber nvarchar(50) = NULL
AS
BEGIN
    SELECT TOP 1 CarOdometer FROM MasterInvoice WHERE Cust_CarNumber = @Cust_CarNumber ORDER BY Sell_Time DESC;
END
GO
-- Products and categories (ProductData, SubCategoryData).
CREATE PROCEDURE [dbo].[SP_Delete_Products] @PID nvarchar(50) = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM SlaveInv WHERE Item_Barcode = (SELECT TOP 1 P_Barcode FROM Products WHERE P_ID = @PID AND CompID = @CompID AND BranchID = @BranchID))
        RETURN 0;
    DELETE FROM MultiStoreQuantity WHERE ProductNo = @PID AND CompID = @CompID AND BranchID = @BranchID;
    DELETE FROM Products WHERE P_ID = @PID AND CompID = @CompID AND BranchID = @BranchID;
    RETURN 1;
END
GO
CREATE PROCEDURE [dbo].[SP_SearchProductByName] @pName nvarchar(255) = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    SELECT * FROM Products WHERE (P_ADesc LIKE N'%' + @pName + N'%' OR P_EDesc LIKE N'%' + @pName + N'%')
      AND CompID = @CompID AND BranchID = @BranchID ORDER BY P_ADesc;
END
GO
CREATE PROCEDURE [dbo].[SP_Select_ProductInformations_ByDetailsID] @PCatNo int = NULL, @PSubCatNo int = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    -- The columns of ProductData's other by-details queries: the product trees read P_ADesc as column 3 and P_EDesc as 21.
    SELECT P_ID, P_Barcode, p_SrlNo, P_ADesc, P_Start_Qty, P_Unit_No, P_Cat_No, P_SubCat_No, P_Store_No, P_Tax, P_Price1,
           P_Price2, P_Price3, P_Current_Qnty, P_Min_Qnty, P_Max_Qnty, P_Notes, P_Cost, P_Points, P_Services, P_Discount, P_EDesc, P_IsActive, P_IsVisible,
           P_ImagePath, Product_Quantity, IsScale, UpperDiscount, firstCost, lastcost, LowerCost, HeightCost
    FROM Products WHERE P_Cat_No = @PCatNo AND P_SubCat_No = @PSubCatNo AND CompID = @CompID AND BranchID = @BranchID ORDER BY P_ID;
END
GO
CREATE PROCEDURE [dbo].[SP_Delete_SubCategory] @SubCatID int = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    DELETE FROM SubCategories WHERE Sub_Cat_ID = @SubCatID AND CompID = @CompID AND BranchID = @BranchID;
END
GO
CREATE PROCEDURE [dbo].[SP_Select_SubCategoryInformations_ByID] @SubCatID int = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    SELECT * FROM SubCategories WHERE Sub_Cat_ID = @SubCatID AND CompID = @CompID AND BranchID = @BranchID;
END
GO
CREATE PROCEDURE [dbo].[SP_Select_SubCategoryInformations_ByMainCatID] @CompID int = NULL, @BranchID int = NULL, @CatNo int = NULL
AS
BEGIN
    -- The ID and the two names come first: FillSubCategoryCombo and the product tree read them by position.
    -- SelectAll_SubCategoryInformations passes no @CatNo: all the sub groups.
    SELECT Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, MainCategory_ID, Cat_EDesc, IsCombo, IsVisible, IsVisibleInPurchases, Sub_Cat_Image,
           Sub_Cat_Printer, Secondary_Printer, NumberOfPrint, ScreenNo, ShowOrderType, FromTime, ToTime, CompID, BranchID
    FROM SubCategories WHERE (MainCategory_ID = @CatNo OR @CatNo IS NULL) AND CompID = @CompID AND BranchID = @BranchID ORDER BY Sub_Cat_ID;
END
GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_SubCategory] @subCatID int = NULL OUTPUT, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    SELECT @subCatID = ISNULL(MAX(Sub_Cat_ID), 0) FROM SubCategories WHERE CompID = @CompID AND BranchID = @BranchID;
    SELECT @subCatID;
END
GO
-- Stock of one item per store: quantity in, out and the balance (ProductData.BalancesAndPriceUpdates, reports).
CREATE PROCEDURE [dbo].[SP_GetItemBalance] @ItemNo nvarchar(50) = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    SELECT q.StoreNo, s.Store_AName, s.Store_EName, p.P_ID, p.P_Barcode, p.P_ADesc, p.P_EDesc,
           ISNULL(q.P_Current_Qnty, 0) AS Balance, ISNULL(q.P_Cost, 0) AS P_Cost
    FROM MultiStoreQuantity q
    INNER JOIN Products p ON p.P_ID = q.ProductNo AND p.CompID = q.CompID AND p.BranchID = q.BranchID
    LEFT OUTER JOIN Stores s ON s.Store_ID = q.StoreNo AND s.CompID = q.CompID
    WHERE (p.P_ID = @ItemNo OR p.P_Barcode = @ItemNo) AND q.CompID = @CompID AND q.BranchID = @BranchID
    ORDER BY q.StoreNo;
END
GO
-- Receipt vouchers (ReceiptVoucherData): RETURN 0 saved.
CREATE PROCEDURE [dbo].[SP_AddNew_ReceiptVoucher]
    @RecVouchID int = NULL, @RecVouchDate datetime = NULL, @ReceiptFrom int = NULL, @RecVouchVal float = NULL, @Statment nvarchar(255) = NULL,
    @RecVouchType int = NULL, @BankNo int = NULL, @CheckNo nvarchar(255) = NULL, @CheckDate datetime = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM Receipt_Vouchers WHERE Receipt_Voucher_ID = @RecVouchID)
        RETURN -1;
    INSERT INTO Receipt_Vouchers (Receipt_Voucher_ID, Receipt_Voucher_Date, Receipt_From, Receipt_Voucher_Val, Statment,
        Receipt_Voucher_Type, Bank_No, Check_No, Check_Date, Visibility)
    VALUES (@RecVouchID, @RecVouchDate, @ReceiptFrom, @RecVouchVal, @Statment, @RecVouchType, @BankNo, @CheckNo, @CheckDate, 1);
    RETURN 0;
END
GO
CREATE PROCEDURE [dbo].[SP_Update_ReceiptVoucher]
    @ReceiptVoucherID int = NULL, @ReceiptVoucherDate datetime = NULL, @ReceiptFrom int = NULL, @ReceiptVoucherVal float = NULL,
    @Statment nvarchar(255) = NULL, @ReceiptVoucherType int = NULL, @BankNo int = NULL, @CheckNo nvarchar(255) = NULL,
    @CheckDate datetime = NULL, @ToPoint bit = NULL, @PosNo int = NULL
AS
BEGIN
    UPDATE Receipt_Vouchers SET Receipt_Voucher_Date = @ReceiptVoucherDate, Receipt_From = @ReceiptFrom, Receipt_Voucher_Val = @ReceiptVoucherVal,
        Statment = @Statment, Receipt_Voucher_Type = @ReceiptVoucherType, Bank_No = @BankNo, Check_No = @CheckNo, Check_Date = @CheckDate,
        ToPoint = @ToPoint, PosNo = @PosNo
    WHERE Receipt_Voucher_ID = @ReceiptVoucherID;
    RETURN 0;
END
GO
CREATE PROCEDURE [dbo].[SP_Delete_ReceiptVoucher] @ReceiptVoucherID int = NULL
AS
BEGIN
    DELETE FROM Receipt_Vouchers WHERE Receipt_Voucher_ID = @ReceiptVoucherID;
END
GO
CREATE PROCEDURE [dbo].[SP_Select_ReceiptVoucherInformations_ByID] @ReceiptVoucherID int = NULL
AS
BEGIN
    SELECT * FROM Receipt_Vouchers WHERE Receipt_Voucher_ID = @ReceiptVoucherID;
END
GO
CREATE PROCEDURE [dbo].[SP_SelectAll_ReceiptVoucherInformations]
AS
BEGIN
    SELECT * FROM Receipt_Vouchers ORDER BY Receipt_Voucher_ID;
END
GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_Receipts] @ReceiptNo int = NULL OUTPUT
AS
BEGIN
    SELECT @ReceiptNo = ISNULL(MAX(ReceiptNo), 0) + 1 FROM ReceiptsCash;
    SELECT @ReceiptNo;
END
GO
-- Expenses (ExpenseData, ExpenseTypeData): RETURN 1 when a type still has expenses.
CREATE PROCEDURE [dbo].[SP_Delete_Expense] @ExpID int = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    DELETE FROM Expenses WHERE Exp_ID = @ExpID AND CompID = @CompID AND BranchID = @BranchID;
END
GO
CREATE PROCEDURE [dbo].[SP_Delete_ExpensesTypes] @CompID int = NULL, @BranchID int = NULL, @ExpTypeID int = NULL
AS
BEGIN
    DELETE FROM Expenses_Types WHERE ExpType_ID = @ExpTypeID AND CompID = @CompID AND BranchID = @BranchID;
END
GO
CREATE PROCEDURE [dbo].[SP_CheckExpensesChild] @ExpID int = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM Expenses WHERE Exp_Type_No = @ExpID AND CompID = @CompID AND BranchID = @BranchID)
        RETURN 1;
    RETURN 0;
END
GO
-- Costs added to a purchase (OutPurchaseData): @Type Insert / Update / Select.
CREATE PROCEDURE [dbo].[SP_OutExpenses]
    @Type nvarchar(50) = NULL, @PurchaseNo int = NULL, @Shipping float = NULL, @Insurance float = NULL, @Customsfees float = NULL,
    @Clearance float = NULL, @Transportation float = NULL, @Workers float = NULL, @Tax float = NULL, @Storage float = NULL, @ID int = NULL
AS
BEGIN
    IF @Type = N'Insert'
    BEGIN
        INSERT INTO OutExpenses (ID, PurchaseNo, Shipping, Insurance, Customsfees, Clearance, Transportation, Workers, Tax, Storage)
        SELECT ISNULL(MAX(ID), 0) + 1, @PurchaseNo, @Shipping, @Insurance, @Customsfees, @Clearance, @Transportation, @Workers, @Tax, @Storage FROM OutExpenses;
    END
    ELSE IF @Type = N'Update'
    BEGIN
        UPDATE OutExpenses SET PurchaseNo = @PurchaseNo, Shipping = @Shipping, Insurance = @Insurance, Customsfees = @Customsfees,
            Clearance = @Clearance, Transportation = @Transportation, Workers = @Workers, Tax = @Tax, Storage = @Storage
        WHERE ID = @ID;
    END
    ELSE
    BEGIN
        SELECT * FROM OutExpenses WHERE (@PurchaseNo IS NULL OR PurchaseNo = @PurchaseNo) ORDER BY ID;
    END
END
GO
-- Taxes (TaxData): @Type Select / SelectIsVisable / GetTax (by ID) / GetLastSrTax (the last number) /
-- Insert (RETURN -1 duplicate name, 0 saved) / Update.
CREATE PROCEDURE [dbo].[SP_SelectAll_TaxValues]
    @Type nvarchar(50) = NULL, @Tax_ID int = NULL, @TaxARDesc nvarchar(255) = NULL, @TAXEnDesc nvarchar(255) = NULL,
    @Tax_Value float = NULL, @CBISActive bit = NULL
AS
BEGIN
    IF @Type = N'Insert'
    BEGIN
        IF EXISTS (SELECT 1 FROM Tax WHERE TaxARDesc = @TaxARDesc) RETURN -1;
        INSERT INTO Tax (Tax_ID, TaxARDesc, TAXEnDesc, Tax_Value, NORSANIAActive)
        VALUES (@Tax_ID, @TaxARDesc, @TAXEnDesc, @Tax_Value, @CBISActive);
        RETURN 0;
    END
    IF @Type = N'Update'
    BEGIN
        IF EXISTS (SELECT 1 FROM Tax WHERE TaxARDesc = @TaxARDesc AND Tax_ID <> @Tax_ID) RETURN -1;
        UPDATE Tax SET TaxARDesc = @TaxARDesc, TAXEnDesc = @TAXEnDesc, Tax_Value = @Tax_Value, NORSANIAActive = @CBISActive WHERE Tax_ID = @Tax_ID;
        RETURN 0;
    END
    -- FillTaxValueCombos reads the ID and the rate (the shown text the card's prices use) by position.
    IF @Type = N'SelectIsVisable'
        SELECT Tax_ID, Tax_Value, TaxARDesc, TAXEnDesc, NORSANIAActive FROM Tax WHERE NORSANIAActive = 1 ORDER BY Tax_ID;
    ELSE IF @Type = N'GetTax'
        SELECT * FROM Tax WHERE Tax_ID = @Tax_ID;
    ELSE IF @Type = N'GetLastSrTax'
        SELECT ISNULL(MAX(Tax_ID), 0) FROM Tax;
    ELSE
        SELECT * FROM Tax ORDER BY Tax_ID;
    RETURN 0;
END
GO
CREATE PROCEDURE [dbo].[SP_SelectAll_TaxTypes]
AS
BEGIN
    SELECT * FROM TaxTypes ORDER BY Tax_ID;
END
GO
CREATE PROCEDURE [dbo].[SP_SelectAll_PaymentType]
AS
BEGIN
    SELECT * FROM PaymentsTypes ORDER BY Pymnt_Type_ID;
END
GO
-- Interface language (UserData, ProgramSettingsDataAcces).
CREATE PROCEDURE [dbo].[SP_Languages] @Type nvarchar(50) = NULL, @ID int = NULL
AS
BEGIN
    IF @Type = N'UpdateUserLang'
        UPDATE Language SET InterfaceLanguage = @ID;
    ELSE IF @Type = N'GetInterfaceLanguage'
        SELECT TOP 1 InterfaceLanguage FROM Language ORDER BY ID;
    ELSE
        SELECT 1 AS ID, N'العربية' AS LanguageName UNION ALL SELECT 2, N'English';
END
GO
-- Last values chosen on the product screen (LastValuesData).
CREATE PROCEDURE [dbo].[SP_GetLastValues] @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    SELECT * FROM LastValues WHERE CompID = @CompID AND BranchID = @BranchID;
END
GO
CREATE PROCEDURE [dbo].[SP_SetLastValues]
    @CompID int = NULL, @BranchID int = NULL, @StoreNo int = NULL, @MainCatNo int = NULL, @SubCatNo int = NULL, @TaxVal float = NULL, @UnitNo int = NULL
AS
BEGIN
    DELETE FROM LastValues WHERE CompID = @CompID AND BranchID = @BranchID;
    INSERT INTO LastValues (CompID, BranchID, StoreNo, MainCatNo, SubCatNo, TaxVal, UnitNo)
    VALUES (@CompID, @BranchID, @StoreNo, @MainCatNo, @SubCatNo, @TaxVal, @UnitNo);
END
GO
CREATE PROCEDURE [dbo].[SP_UpdateLastValues]
    @StoreNo int = NULL, @MainCatNo int = NULL, @SubCatNo int = NULL, @TaxVal float = NULL, @UnitNo int = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM LastValues WHERE CompID = @CompID AND BranchID = @BranchID)
        INSERT INTO LastValues (CompID, BranchID) VALUES (@CompID, @BranchID);
    UPDATE LastValues SET StoreNo = @StoreNo, MainCatNo = @MainCatNo, SubCatNo = @SubCatNo, TaxVal = @TaxVal, UnitNo = @UnitNo
    WHERE CompID = @CompID AND BranchID = @BranchID;
END
GO
-- Users and companies.
CREATE PROCEDURE [dbo].[SP_Delete_User] @Users_ID int = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM MasterInvoice WHERE Cashier_No = @Users_ID AND Branch_No = @BranchID)
        RETURN 0;
    DELETE FROM UserPremissions WHERE User_ID = @Users_ID AND CompID = @CompID AND BranchID = @BranchID;
    DELETE FROM Users WHERE Users_ID = @Users_ID AND CompID = @CompID AND BranchID = @BranchID;
    RETURN 1;
END
GO
CREATE PROCEDURE [dbo].[SP_Delete_Company] @CompID int = NULL
AS
BEGIN
    DELETE FROM Company_Informations WHERE Comp_ID = @CompID;
END
GO
CREATE PROCEDURE [dbo].[SP_GetLastSrl_Company] @CompNo int = NULL OUTPUT
AS
BEGIN
    SELECT @CompNo = ISNULL(MAX(Comp_ID), 0) FROM Company_Informations;
    SELECT @CompNo;
END
GO
CREATE PROCEDURE [dbo].[SP_SelectAll_SupplierInformations] @CompID int = NULL, @BranchID int = NULL, @SupType int = NULL
AS
BEGIN
    -- FillSupplierCombo reads the ID and the name by position.
    SELECT Sup_ID, Sup_Name, Sup_Address, Sup_Phone1, Sup_Phone2, Sup_Fax, Sup_Email, Notes, Contact_Name, Contact_SSN, Contact_Mobile, Contact_Email,
           Sup_UnderTax, Sup_TaxNumber, DebtRoof, DebtCount, ShowUnbiddenValue, Acc, CompID, BranchID
    FROM Suppliers WHERE CompID = @CompID AND BranchID = @BranchID ORDER BY Sup_ID;
END
GO
CREATE PROCEDURE [dbo].[SP_CheckOffersChild] @OfferID int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM OffersDetails WHERE OfferNo = @OfferID)
        RETURN 1;
    RETURN 0;
END
GO
-- Billiard tables (clsBilliardsTables): RETURN 1 saved, -1 the number is already used (the tables
-- card adds several tables of one name, numbered one after the other).
CREATE PROCEDURE [dbo].[SP_AddNew_TableBilliard]
    @R_Name nvarchar(255) = NULL, @GroupBarcode nvarchar(255) = NULL, @R_ImageTable nvarchar(255) = NULL, @R_IsAvailable bit = NULL,
    @R_IsUsed bit = NULL, @R_RoomID int = NULL, @R_IsPerHour bit = NULL, @R_IsConnectedToPort bit = NULL,
    @R_CodeOpenTable nvarchar(255) = NULL, @R_CodeCloseTable nvarchar(255) = NULL, @R_TableNumber int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM TableReservation WHERE R_TableNumber = CAST(@R_TableNumber AS nvarchar(50)))
        RETURN -1;
    INSERT INTO TableReservation (R_ID, R_Name, R_TableBarcode, R_ImagePath, R_IsAvailable, R_IsUsed, R_RoomID, R_IsPerHour,
        R_IsConnectedToPort, R_CodeOpenTable, R_CodeCloseTable, R_TableNumber)
    SELECT ISNULL(MAX(R_ID), 0) + 1, @R_Name, @GroupBarcode, @R_ImageTable, @R_IsAvailable, @R_IsUsed, @R_RoomID, @R_IsPerHour,
        @R_IsConnectedToPort, @R_CodeOpenTable, @R_CodeCloseTable, @R_TableNumber FROM TableReservation;
    RETURN 1;
END
GO
CREATE PROCEDURE [dbo].[SP_Update_TableBilliard]
    @R_ID int = NULL, @R_Name nvarchar(255) = NULL, @GroupBarcode nvarchar(255) = NULL, @R_ImageTable nvarchar(255) = NULL,
    @R_IsAvailable bit = NULL, @R_IsUsed bit = NULL, @R_RoomID int = NULL, @R_IsPerHour bit = NULL, @R_IsConnectedToPort bit = NULL,
    @R_CodeOpenTable nvarchar(255) = NULL, @R_CodeCloseTable nvarchar(255) = NULL, @R_TableNumber int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM TableReservation WHERE R_Name = @R_Name AND R_ID <> @R_ID)
        RETURN -1;
    UPDATE TableReservation SET R_Name = @R_Name, R_TableBarcode = @GroupBarcode, R_ImagePath = @R_ImageTable, R_IsAvailable = @R_IsAvailable,
        R_IsUsed = @R_IsUsed, R_RoomID = @R_RoomID, R_IsPerHour = @R_IsPerHour, R_IsConnectedToPort = @R_IsConnectedToPort,
        R_CodeOpenTable = @R_CodeOpenTable, R_CodeCloseTable = @R_CodeCloseTable, R_TableNumber = @R_TableNumber
    WHERE R_ID = @R_ID;
    RETURN 1;
END
GO
-- Card terminal settings and transactions (CardsData, RestDataAcces).
CREATE PROCEDURE [dbo].[SP_AddNew_CardSettings]
    @AccountID nvarchar(255) = NULL, @SecretKey nvarchar(255) = NULL, @mode nvarchar(50) = NULL, @BankID int = NULL, @ZipCode int = NULL,
    @TamplateForm int = NULL, @FtpURL nvarchar(255) = NULL, @FtpUserName nvarchar(255) = NULL, @FtpPwd nvarchar(255) = NULL,
    @Comp_ID int = NULL, @BranchID int = NULL, @PathTransfer nvarchar(255) = NULL
AS
BEGIN
    DELETE FROM CardsSettings WHERE Comp_ID = @Comp_ID AND BranchID = @BranchID;
    INSERT INTO CardsSettings (AccountID, SecretKey, mode, BankID, ZipCode, TamplateForm, FtpURL, FtpUserName, FtpPwd, Comp_ID, BranchID, PathTransfer)
    VALUES (@AccountID, @SecretKey, @mode, @BankID, @ZipCode, @TamplateForm, @FtpURL, @FtpUserName, @FtpPwd, @Comp_ID, @BranchID, @PathTransfer);
END
GO
CREATE PROCEDURE [dbo].[sp_AddCardTransaction]
    @ID int = NULL, @response int = NULL, @responsetext nvarchar(255) = NULL, @authcode int = NULL, @transactionid bigint = NULL,
    @avsresponse nvarchar(255) = NULL, @cvvresponse nvarchar(255) = NULL, @orderid int = NULL, @type nvarchar(50) = NULL,
    @response_code int = NULL, @Register int = NULL, @MerchantID nvarchar(255) = NULL, @TerminalID nvarchar(255) = NULL,
    @Account nvarchar(255) = NULL, @CardType int = NULL, @TranDatSource nvarchar(255) = NULL, @CardHolder nvarchar(255) = NULL,
    @ApprovalCode int = NULL, @AppLabel nvarchar(255) = NULL, @EntryMethod nvarchar(255) = NULL, @TotalAmount decimal(18,3) = NULL,
    @AuthMode nvarchar(255) = NULL, @AID nvarchar(255) = NULL, @TVR nvarchar(255) = NULL, @IAD nvarchar(255) = NULL, @TSI int = NULL,
    @ARC int = NULL, @Signature nvarchar(max) = NULL, @Zip int = NULL, @cvv int = NULL, @BillingAdress nvarchar(255) = NULL
AS
BEGIN
    INSERT INTO CardsTransaction (ID, response, responsetext, authcode, transactionid, avsresponse, cvvresponse, orderid, type,
        response_code, Register, MerchantID, TerminalID, Account, CardType, TranDatSource, CardHolder, ApprovalCode, AppLabel,
        EntryMethod, TotalAmount, AuthMode, AID, TVR, IAD, TSI, ARC, Signature, Zip, cvv, BillingAdress)
    VALUES (@ID, @response, @responsetext, @authcode, @transactionid, @avsresponse, @cvvresponse, @orderid, @type,
        @response_code, @Register, @MerchantID, @TerminalID, @Account, @CardType, @TranDatSource, @CardHolder, @ApprovalCode, @AppLabel,
        @EntryMethod, @TotalAmount, @AuthMode, @AID, @TVR, @IAD, @TSI, @ARC, @Signature, @Zip, @cvv, @BillingAdress);
END
GO

-- Held orders (SalesReportMakerDataAcces, Frm_HoldSMS): @T Getmaster / GetHoldOrder list held
-- orders between two times (-1 means any branch, cashier, point or customer); GetSlave lists the
-- lines of one held order.
CREATE PROCEDURE [dbo].[SP_HoldTable]
    @T nvarchar(50) = NULL, @StartTime datetime = NULL, @EndTime datetime = NULL, @BranchNo int = -1, @CasheerNo int = -1,
    @PointNo int = -1, @CustomerNo int = -1, @HoldNo int = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    IF @T = N'GetSlave'
    BEGIN
        SELECT t.Item_Barcode, t.Ptoducts_Desc, t.Qty, t.Sell_Price AS Price, t.Discount_Per,
               t.Qty * t.Sell_Price * (1 - ISNULL(t.Discount_Per, 0)) AS TotalPrice, t.Item_Cost,
               t.Qty * (t.Sell_Price * (1 - ISNULL(t.Discount_Per, 0)) / (1 + ISNULL(t.Tax_Per, 0)) - ISNULL(t.Item_Cost, 0)) AS Profit
        FROM SlaveTable t
        WHERE t.Table_No = @HoldNo AND (@CompID IS NULL OR t.CompID = @CompID) AND (@BranchID IS NULL OR t.BranchID = @BranchID)
        ORDER BY t.IndexRow;
        RETURN;
    END
    SELECT CAST(0 AS bit) AS Chk, h.Hold_Number AS Invoice_No, CAST(h.HoldTime AS date) AS Sell_Date,
           CONVERT(nvarchar(15), h.HoldTime, 8) AS Sell_Time, u.User_Full_Name, c.Cust_Name, c.Cust_Phone, h.CustomerID AS CustID,
           h.PointNo AS point_No, h.BranchNo,
           ISNULL((SELECT SUM(t.Qty * t.Sell_Price * (1 - ISNULL(t.Discount_Per, 0))) FROM SlaveTable t
                   WHERE t.Table_No = h.Hold_Number AND t.BranchID = h.BranchID), 0) AS Paid_Value
    FROM Hold_Table h
    LEFT OUTER JOIN Users u ON u.Users_ID = h.CasheerNo AND u.BranchID = h.BranchID
    LEFT OUTER JOIN Customers c ON c.Cust_ID = h.CustomerID
    WHERE h.HoldTime BETWEEN @StartTime AND @EndTime
      AND (@BranchNo = -1 OR h.BranchNo = @BranchNo) AND (@CasheerNo = -1 OR h.CasheerNo = @CasheerNo)
      AND (@PointNo = -1 OR h.PointNo = @PointNo) AND (@CustomerNo = -1 OR h.CustomerID = @CustomerNo)
    ORDER BY h.HoldTime;
END
GO
-- Items sold between two times, one row per item (comprehensive sales report).
CREATE PROCEDURE [dbo].[SP_Select_InvoicesItems] @StartTime datetime = NULL, @EndTime datetime = NULL, @BranchNo int = -1
AS
BEGIN
    SELECT s.Item_Barcode, MAX(s.Ptoducts_Desc) AS Ptoducts_Desc, SUM(s.Qty) AS Qty,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0))) AS Total,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) / (1 + ISNULL(s.Tax_Per, 0))) AS TotalWithoutTax,
           SUM(s.Qty * ISNULL(s.Item_Cost, 0)) AS TotalCost
    FROM MasterInvoice m
    INNER JOIN SlaveInv s ON s.Inv_No = m.Invoice_No AND s.POSNo = m.point_No AND s.BranchNo = m.Branch_No
    WHERE m.Sell_Time BETWEEN @StartTime AND @EndTime AND (@BranchNo = -1 OR m.Branch_No = @BranchNo)
    GROUP BY s.Item_Barcode
    ORDER BY s.Item_Barcode;
END
GO
-- Sales tax reports: sales less returns per tax rate between two times (-1 = every branch).
CREATE PROCEDURE [dbo].[Get_SalesTaxReport] @StartDate datetime = NULL, @EndDate datetime = NULL, @BranchNo int = -1
AS
BEGIN
    SELECT x.Tax_Per, SUM(x.NetValue) AS NetValue, SUM(x.NetValue * x.Tax_Per) AS TaxValue, SUM(x.NetValue * (1 + x.Tax_Per)) AS TotalValue
    FROM (
        SELECT ISNULL(s.Tax_Per, 0) AS Tax_Per, s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) / (1 + ISNULL(s.Tax_Per, 0)) AS NetValue
        FROM MasterInvoice m INNER JOIN SlaveInv s ON s.Inv_No = m.Invoice_No AND s.POSNo = m.point_No AND s.BranchNo = m.Branch_No
        WHERE m.Sell_Date BETWEEN CAST(@StartDate AS date) AND CAST(@EndDate AS date) AND (@BranchNo = -1 OR m.Branch_No = @BranchNo)
        UNION ALL
        SELECT ISNULL(r.Tax_Per, 0), -(r.Qty * r.Sell_Price * (1 - ISNULL(r.Discount_Per, 0)) / (1 + ISNULL(r.Tax_Per, 0)))
        FROM MasterReturnsProduct mr INNER JOIN SlaveReturnsProduct r ON r.Slave_No = mr.Master_No AND r.PosNo = mr.point_No AND r.BranchNo = mr.Branch_No
        WHERE CAST(mr.Return_Date AS date) BETWEEN CAST(@StartDate AS date) AND CAST(@EndDate AS date) AND (@BranchNo = -1 OR mr.Branch_No = @BranchNo)
    ) x
    GROUP BY x.Tax_Per
    ORDER BY x.Tax_Per;
END
GO
CREATE PROCEDURE [dbo].[Get_SalesTaxReportFullTime] @StartDate datetime = NULL, @EndDate datetime = NULL, @BranchNo int = -1
AS
BEGIN
    SELECT x.Tax_Per, SUM(x.NetValue) AS NetValue, SUM(x.NetValue * x.Tax_Per) AS TaxValue, SUM(x.NetValue * (1 + x.Tax_Per)) AS TotalValue
    FROM (
        SELECT ISNULL(s.Tax_Per, 0) AS Tax_Per, s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) / (1 + ISNULL(s.Tax_Per, 0)) AS NetValue
        FROM MasterInvoice m INNER JOIN SlaveInv s ON s.Inv_No = m.Invoice_No AND s.POSNo = m.point_No AND s.BranchNo = m.Branch_No
        WHERE m.Sell_Time BETWEEN @StartDate AND @EndDate AND (@BranchNo = -1 OR m.Branch_No = @BranchNo)
        UNION ALL
        SELECT ISNULL(r.Tax_Per, 0), -(r.Qty * r.Sell_Price * (1 - ISNULL(r.Discount_Per, 0)) / (1 + ISNULL(r.Tax_Per, 0)))
        FROM MasterReturnsProduct mr INNER JOIN SlaveReturnsProduct r ON r.Slave_No = mr.Master_No AND r.PosNo = mr.point_No AND r.BranchNo = mr.Branch_No
        WHERE mr.Return_Time BETWEEN @StartDate AND @EndDate AND (@BranchNo = -1 OR mr.Branch_No = @BranchNo)
    ) x
    GROUP BY x.Tax_Per
    ORDER BY x.Tax_Per;
END
GO
CREATE PROCEDURE [dbo].[Get_SalesTaxReportByInvoice] @StartDate datetime = NULL, @EndDate datetime = NULL, @BranchNo int = -1
AS
BEGIN
    SELECT m.Invoice_No, m.point_No, m.Branch_No, m.Sell_Date, CONVERT(nvarchar(15), m.Sell_Time, 8) AS Sell_Time,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) / (1 + ISNULL(s.Tax_Per, 0))) AS NetValue,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) / (1 + ISNULL(s.Tax_Per, 0)) * ISNULL(s.Tax_Per, 0)) AS TaxValue,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0))) AS TotalValue
    FROM MasterInvoice m INNER JOIN SlaveInv s ON s.Inv_No = m.Invoice_No AND s.POSNo = m.point_No AND s.BranchNo = m.Branch_No
    WHERE m.Sell_Date BETWEEN CAST(@StartDate AS date) AND CAST(@EndDate AS date) AND (@BranchNo = -1 OR m.Branch_No = @BranchNo)
    GROUP BY m.Invoice_No, m.point_No, m.Branch_No, m.Sell_Date, m.Sell_Time
    ORDER BY m.Sell_Time;
END
GO
CREATE PROCEDURE [dbo].[Get_SalesTaxSubReport] @StartDate datetime = NULL, @EndDate datetime = NULL, @BranchNo int = -1
AS
BEGIN
    SELECT pt.Pymnt_Type_ID, pt.ADesc, pt.EDesc, COUNT(m.Invoice_No) AS InvoiceCount, SUM(m.Paid_Value) AS Paid_Value
    FROM MasterInvoice m INNER JOIN PaymentsTypes pt ON pt.Pymnt_Type_ID = m.payment_type_No
    WHERE m.Sell_Date BETWEEN CAST(@StartDate AS date) AND CAST(@EndDate AS date) AND (@BranchNo = -1 OR m.Branch_No = @BranchNo)
    GROUP BY pt.Pymnt_Type_ID, pt.ADesc, pt.EDesc
    ORDER BY pt.Pymnt_Type_ID;
END
GO
-- Purchases tax reports (per tax rate; the sub report lists the invoices of one rate).
CREATE PROCEDURE [dbo].[Get_PurchasesTaxReport] @StartDate datetime = NULL, @EndDate datetime = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    SELECT ISNULL(s.Tax_Per, 0) AS Tax_Per,
           SUM(s.Qty * s.Unit_Price * (1 - ISNULL(s.Discount_Per, 0))) AS NetValue,
           SUM(s.Qty * s.Unit_Price * (1 - ISNULL(s.Discount_Per, 0)) * ISNULL(s.Tax_Per, 0)) AS TaxValue,
           SUM(s.Qty * s.Unit_Price * (1 - ISNULL(s.Discount_Per, 0)) * (1 + ISNULL(s.Tax_Per, 0))) AS TotalValue
    FROM MasterPurchase m INNER JOIN SlavePurchase s ON s.Purchase_No = m.Purchase_No AND s.BranchID = m.Branch_No
    WHERE m.Sell_Date BETWEEN @StartDate AND @EndDate AND m.Company_No = @CompID AND m.Branch_No = @BranchID
    GROUP BY ISNULL(s.Tax_Per, 0)
    ORDER BY ISNULL(s.Tax_Per, 0);
END
GO
CREATE PROCEDURE [dbo].[Get_PurchasesTaxSubReport] @StartDate datetime = NULL, @EndDate datetime = NULL, @CompID int = NULL, @BranchID int = NULL, @TaxType int = NULL
AS
BEGIN
    SELECT m.Purchase_No, m.Sell_Date, m.SupplierInvoiceNumber, sp.Sup_Name, sp.Sup_TaxNumber,
           SUM(s.Qty * s.Unit_Price * (1 - ISNULL(s.Discount_Per, 0))) AS NetValue,
           SUM(s.Qty * s.Unit_Price * (1 - ISNULL(s.Discount_Per, 0)) * ISNULL(s.Tax_Per, 0)) AS TaxValue
    FROM MasterPurchase m INNER JOIN SlavePurchase s ON s.Purchase_No = m.Purchase_No AND s.BranchID = m.Branch_No
    LEFT OUTER JOIN Suppliers sp ON sp.Sup_ID = m.Supplier_No
    WHERE m.Sell_Date BETWEEN @StartDate AND @EndDate AND m.Company_No = @CompID AND m.Branch_No = @BranchID
      AND (@TaxType IS NULL OR @TaxType = -1 OR (@TaxType = 0 AND ISNULL(s.Tax_Per, 0) = 0) OR (@TaxType <> 0 AND ISNULL(s.Tax_Per, 0) <> 0))
    GROUP BY m.Purchase_No, m.Sell_Date, m.SupplierInvoiceNumber, sp.Sup_Name, sp.Sup_TaxNumber
    ORDER BY m.Sell_Date;
END
GO
-- Sales and returns per payment type between two dates.
CREATE PROCEDURE [dbo].[Get_VlaueOfSaleAndRetunsByPaymentsTypeAndRetuns] @date1 datetime = NULL, @date2 datetime = NULL, @BranchNo int = -1
AS
BEGIN
    SELECT pt.Pymnt_Type_ID, pt.ADesc, pt.EDesc,
           ISNULL((SELECT SUM(m.Paid_Value) FROM MasterInvoice m WHERE m.payment_type_No = pt.Pymnt_Type_ID
                   AND m.Sell_Date BETWEEN CAST(@date1 AS date) AND CAST(@date2 AS date) AND (@BranchNo = -1 OR m.Branch_No = @BranchNo)), 0) AS SalesValue,
           ISNULL((SELECT SUM(r.Qty * r.Sell_Price * (1 - ISNULL(r.Discount_Per, 0))) FROM MasterReturnsProduct mr
                   INNER JOIN SlaveReturnsProduct r ON r.Slave_No = mr.Master_No AND r.PosNo = mr.point_No AND r.BranchNo = mr.Branch_No
                   WHERE mr.PayType = pt.Pymnt_Type_ID AND CAST(mr.Return_Date AS date) BETWEEN CAST(@date1 AS date) AND CAST(@date2 AS date)
                   AND (@BranchNo = -1 OR mr.Branch_No = @BranchNo)), 0) AS ReturnsValue
    FROM PaymentsTypes pt
    ORDER BY pt.Pymnt_Type_ID;
END
GO
-- Customer statement: invoices (debit) and receipt vouchers (credit) in date order, whole days from
-- the first date to the last (vouchers keep their time); the second result is the balance brought forward.
CREATE PROCEDURE [dbo].[SP_StatmentOfAccount]
    @Customer_No int = NULL, @FromDate datetime = NULL, @ToDate datetime = NULL, @BranchNo int = -1, @lang int = 0, @AllPaymentTypes bit = 1
AS
BEGIN
    SELECT 1 AS vType, m.Invoice_No AS DocNo, m.Sell_Date AS DocDate, pt.ADesc, pt.EDesc, m.Paid_Value AS Debit, CAST(0 AS float) AS Credit
    FROM MasterInvoice m LEFT OUTER JOIN PaymentsTypes pt ON pt.Pymnt_Type_ID = m.payment_type_No
    WHERE m.Customer_No = @Customer_No AND m.Sell_Date BETWEEN CAST(@FromDate AS date) AND CAST(@ToDate AS date)
      AND (@BranchNo = -1 OR m.Branch_No = @BranchNo) AND (@AllPaymentTypes = 1 OR m.payment_type_No = 7)
    UNION ALL
    SELECT 2, v.Receipt_Voucher_ID, v.Receipt_Voucher_Date, v.Statment, v.Statment, CAST(0 AS float), v.Receipt_Voucher_Val
    FROM Receipt_Vouchers v
    WHERE v.Receipt_From = @Customer_No AND CAST(v.Receipt_Voucher_Date AS date) BETWEEN CAST(@FromDate AS date) AND CAST(@ToDate AS date) AND (@BranchNo = -1 OR v.BranchID = @BranchNo)
    ORDER BY DocDate, vType;
    SELECT ISNULL((SELECT SUM(m.Paid_Value) FROM MasterInvoice m WHERE m.Customer_No = @Customer_No AND m.Sell_Date < CAST(@FromDate AS date)
                   AND (@BranchNo = -1 OR m.Branch_No = @BranchNo) AND (@AllPaymentTypes = 1 OR m.payment_type_No = 7)), 0)
         - ISNULL((SELECT SUM(v.Receipt_Voucher_Val) FROM Receipt_Vouchers v WHERE v.Receipt_From = @Customer_No AND v.Receipt_Voucher_Date < CAST(@FromDate AS date)
                   AND (@BranchNo = -1 OR v.BranchID = @BranchNo)), 0) AS OpeningBalance;
END
GO
-- Supplier statement: purchases (credit), their returns and payment vouchers (debit), whole days from the first date
-- to the last (vouchers keep their time); purchase orders and store vouchers are no debt. Second result the opening balance.
CREATE PROCEDURE [dbo].[SP_SupplierStatmentOfAccount] @Supplier_No int = NULL, @BranchID int = NULL, @FromDate datetime = NULL, @ToDate datetime = NULL
AS
BEGIN
    SELECT 1 AS vType, m.Purchase_No AS DocNo, m.Sell_Date AS DocDate, m.SupplierInvoiceNumber AS Statment,
           CASE WHEN m.Purchase_Status_No = 5 THEN m.Paid_Value ELSE 0 END AS Debit, CASE WHEN m.Purchase_Status_No = 5 THEN 0 ELSE m.Paid_Value END AS Credit
    FROM MasterPurchase m
    WHERE m.Supplier_No = @Supplier_No AND m.Purchase_Status_No IN (1, 5) AND m.Sell_Date BETWEEN CAST(@FromDate AS date) AND CAST(@ToDate AS date) AND (@BranchID IS NULL OR @BranchID = -1 OR m.Branch_No = @BranchID)
    UNION ALL
    SELECT 2, v.Pymnt_Vouch_ID, v.Pymnt_Vouch_Date, v.Statment, v.Pymnt_Vouch_Val, CAST(0 AS float)
    FROM Payment_Vouchers v
    WHERE v.Paid_To = @Supplier_No AND CAST(v.Pymnt_Vouch_Date AS date) BETWEEN CAST(@FromDate AS date) AND CAST(@ToDate AS date) AND (@BranchID IS NULL OR @BranchID = -1 OR v.BranchID = @BranchID)
    ORDER BY DocDate, vType;
    SELECT ISNULL((SELECT SUM(CASE WHEN m.Purchase_Status_No = 5 THEN -m.Paid_Value ELSE m.Paid_Value END) FROM MasterPurchase m WHERE m.Supplier_No = @Supplier_No AND m.Purchase_Status_No IN (1, 5) AND m.Sell_Date < CAST(@FromDate AS date)
                   AND (@BranchID IS NULL OR @BranchID = -1 OR m.Branch_No = @BranchID)), 0)
         - ISNULL((SELECT SUM(v.Pymnt_Vouch_Val) FROM Payment_Vouchers v WHERE v.Paid_To = @Supplier_No AND v.Pymnt_Vouch_Date < CAST(@FromDate AS date)
                   AND (@BranchID IS NULL OR @BranchID = -1 OR v.BranchID = @BranchID)), 0) AS OpeningBalance;
END
GO
-- Purchase invoice print (one purchase) and the purchases list report.
CREATE PROCEDURE [dbo].[SP_PrintPurchases] @CompID int = NULL, @BranchID int = NULL, @Purchase_No int = NULL
AS
BEGIN
    SELECT m.Purchase_No, m.Sell_Date, m.Sell_Time, m.SupplierInvoiceNumber, m.Note, m.Paid_Value, sp.Sup_Name, sp.Sup_TaxNumber,
           s.IndexRow, s.Item_Barcode, s.Products_Desc, s.Qty, s.Sell_Price AS Unit_Price, s.Discount_Per, s.Tax_Per, s.Bouns, s.ExpiryDate,
           s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) AS NetValue,
           s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) * (1 + ISNULL(s.Tax_Per, 0)) AS TotalValue
    FROM MasterPurchase m
    INNER JOIN SlavePurchase s ON s.Purchase_No = m.Purchase_No AND s.BranchID = m.Branch_No AND s.CompID = m.Company_No
    LEFT OUTER JOIN Suppliers sp ON sp.Sup_ID = m.Supplier_No
    WHERE m.Purchase_No = @Purchase_No AND m.Company_No = @CompID AND m.Branch_No = @BranchID
    ORDER BY s.IndexRow;
END
GO
CREATE PROCEDURE [dbo].[SP_PrintTotalPurchases]
    @CompID int = NULL, @BranchID int = NULL, @Date_From datetime = NULL, @Date_To datetime = NULL, @SupplierId int = -1,
    @TransctionType int = -1, @GroupId int = -1, @Barcode nvarchar(50) = N'', @TaxPer float = -1, @PaymentType int = -1,
    @InvoiceSupplierNo nvarchar(255) = N'', @PurchaseType int = -1
AS
BEGIN
    SELECT m.Purchase_No, m.Sell_Date, m.SupplierInvoiceNumber, sp.Sup_Name, m.Purchase_type_No, m.PurchaseTypeID,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0))) AS NetValue,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) * ISNULL(s.Tax_Per, 0)) AS TaxValue,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) * (1 + ISNULL(s.Tax_Per, 0))) AS TotalValue
    FROM MasterPurchase m
    INNER JOIN SlavePurchase s ON s.Purchase_No = m.Purchase_No AND s.BranchID = m.Branch_No
    LEFT OUTER JOIN Suppliers sp ON sp.Sup_ID = m.Supplier_No
    WHERE m.Company_No = @CompID AND m.Branch_No = @BranchID AND m.Sell_Date BETWEEN @Date_From AND @Date_To
      AND (ISNULL(@SupplierId, -1) = -1 OR m.Supplier_No = @SupplierId)
      AND (ISNULL(@TransctionType, -1) = -1 OR m.Purchase_Status_No = @TransctionType)
      AND (ISNULL(@GroupId, -1) = -1 OR s.Sub_Cat_ID = @GroupId)
      AND (ISNULL(@Barcode, N'') = N'' OR s.Item_Barcode = @Barcode)
      AND (ISNULL(@TaxPer, -1) = -1 OR s.Tax_Per = @TaxPer)
      AND (ISNULL(@PaymentType, -1) = -1 OR m.Purchase_type_No = @PaymentType)
      AND (ISNULL(@InvoiceSupplierNo, N'') = N'' OR m.SupplierInvoiceNumber = @InvoiceSupplierNo)
      AND (ISNULL(@PurchaseType, -1) = -1 OR m.PurchaseTypeID = @PurchaseType)
    GROUP BY m.Purchase_No, m.Sell_Date, m.SupplierInvoiceNumber, sp.Sup_Name, m.Purchase_type_No, m.PurchaseTypeID
    ORDER BY m.Sell_Date, m.Purchase_No;
END
GO
-- Stock transfers between stores (TransDataAccess): @Types selects the action; inserts and
-- deletes of lines move the quantity in MultiStoreQuantity. RETURN 1 when done.
CREATE PROCEDURE [dbo].[Trans]
    @Types nvarchar(50) = NULL, @Date datetime = NULL, @StoreTo int = NULL, @StoreFrom int = NULL, @Note nvarchar(255) = NULL,
    @Master int = NULL, @Qty float = NULL, @Cost float = NULL, @Barcode nvarchar(50) = NULL, @ID int = NULL
AS
BEGIN
    IF @Types = N'InsertMaster'
    BEGIN
        INSERT INTO Trans_Master (ID, TransDate, StoreFrom, StoreTo, Note)
        SELECT ISNULL(MAX(ID), 0) + 1, @Date, @StoreFrom, @StoreTo, @Note FROM Trans_Master;
        RETURN 1;
    END
    IF @Types = N'UpdateMaster'
    BEGIN
        UPDATE Trans_Master SET TransDate = @Date, StoreFrom = @StoreFrom, StoreTo = @StoreTo, Note = @Note WHERE ID = @Master;
        RETURN 1;
    END
    IF @Types = N'InsertDetalis'
    BEGIN
        INSERT INTO Trans_Details (MasterID, Barcode, Qty, Cost) VALUES (@Master, @Barcode, @Qty, @Cost);
        UPDATE MultiStoreQuantity SET P_Current_Qnty = ISNULL(P_Current_Qnty, 0) - @Qty WHERE ProductNo = @Barcode AND StoreNo = @StoreFrom;
        IF EXISTS (SELECT 1 FROM MultiStoreQuantity WHERE ProductNo = @Barcode AND StoreNo = @StoreTo)
            UPDATE MultiStoreQuantity SET P_Current_Qnty = ISNULL(P_Current_Qnty, 0) + @Qty WHERE ProductNo = @Barcode AND StoreNo = @StoreTo;
        ELSE
            INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, P_Cost, CompID, BranchID)
            SELECT TOP 1 @Barcode, @StoreTo, @Qty, @Cost, CompID, BranchID FROM Stores WHERE Store_ID = @StoreTo;
        RETURN 1;
    END
    IF @Types = N'UpdateDetalis'
    BEGIN
        UPDATE Trans_Details SET Qty = @Qty, Cost = @Cost WHERE MasterID = @Master AND Barcode = @Barcode;
        RETURN 1;
    END
    IF @Types = N'DeleteDetalis'
    BEGIN
        DELETE FROM Trans_Details WHERE ID = @ID;
        UPDATE MultiStoreQuantity SET P_Current_Qnty = ISNULL(P_Current_Qnty, 0) + @Qty WHERE ProductNo = @Barcode AND StoreNo = @StoreFrom;
        UPDATE MultiStoreQuantity SET P_Current_Qnty = ISNULL(P_Current_Qnty, 0) - @Qty WHERE ProductNo = @Barcode AND StoreNo = @StoreTo;
        RETURN 1;
    END
    IF @Types = N'DeleteMaster'
    BEGIN
        DELETE FROM Trans_Details WHERE MasterID = @Master;
        DELETE FROM Trans_Master WHERE ID = @Master;
        RETURN 1;
    END
    IF @Types = N'SelectMax'
    BEGIN
        SELECT ISNULL(MAX(ID), 0) AS MaxID FROM Trans_Master;
        RETURN 0;
    END
    IF @Types = N'SelectMasterbyID'
    BEGIN
        SELECT * FROM Trans_Master WHERE ID = @Master;
        RETURN 0;
    END
    IF @Types = N'SelectDetalisByMaster'
    BEGIN
        SELECT d.ID, d.MasterID, d.Barcode, p.P_ADesc, p.P_EDesc, d.Qty, d.Cost, d.Qty * d.Cost AS Total
        FROM Trans_Details d LEFT OUTER JOIN Products p ON p.P_Barcode = d.Barcode
        WHERE d.MasterID = @Master ORDER BY d.ID;
        RETURN 0;
    END
    IF @Types = N'SelectAllMaster'
    BEGIN
        SELECT * FROM Trans_Master ORDER BY ID;
        RETURN 0;
    END
    IF @Types = N'GetAllDataByMasterID'
    BEGIN
        SELECT m.ID, m.TransDate, m.Note, sf.Store_AName AS FromStoreAName, sf.Store_EName AS FromStoreEName,
               st.Store_AName AS ToStoreAName, st.Store_EName AS ToStoreEName,
               d.Barcode, p.P_ADesc, p.P_EDesc, d.Qty, d.Cost, d.Qty * d.Cost AS Total
        FROM Trans_Master m INNER JOIN Trans_Details d ON d.MasterID = m.ID
        LEFT OUTER JOIN Products p ON p.P_Barcode = d.Barcode
        LEFT OUTER JOIN Stores sf ON sf.Store_ID = @StoreFrom
        LEFT OUTER JOIN Stores st ON st.Store_ID = @StoreTo
        WHERE m.ID = @Master ORDER BY d.ID;
        RETURN 0;
    END
    IF @Types = N'GetQtyFromM3radAndMulti'
    BEGIN
        SELECT ISNULL(SUM(P_Current_Qnty), 0) AS Qty FROM MultiStoreQuantity WHERE ProductNo = @Barcode AND StoreNo = @StoreFrom;
        SELECT ISNULL(SUM(P_Current_Qnty), 0) AS Qty FROM MultiStoreQuantity WHERE ProductNo = @Barcode AND StoreNo = @StoreTo;
        RETURN 0;
    END
    RETURN 0;
END
GO
-- Instalment sales (004 Premiums): master Tbl_Premiums, instalments Tbl_SlavePremium.
CREATE PROCEDURE [dbo].[SP_Premium]
    @Type nvarchar(50) = NULL, @CustomerID int = NULL, @PremiumDate datetime = NULL, @FirstPaid float = NULL, @PaidValue float = NULL,
    @PremiumCounts float = NULL, @PremiumValue float = NULL, @VoucherNo nvarchar(255) = NULL, @ID int = NULL, @MasterID int = NULL,
    @SlavePremiumDate datetime = NULL, @SlavePremiumValue float = NULL, @Payback float = NULL, @SlaveID int = NULL,
    @FromDate datetime = NULL, @ToDate datetime = NULL
AS
BEGIN
    DECLARE @NewID int;
    IF @Type = N'InsertMaster'
    BEGIN
        SELECT @NewID = ISNULL(MAX(ID), 0) + 1 FROM Tbl_Premiums;
        INSERT INTO Tbl_Premiums (ID, CustomerID, PremiumDate, FirstPaid, PaidValue, PremiumCounts, PremiumValue, VoucherNo)
        VALUES (@NewID, @CustomerID, @PremiumDate, @FirstPaid, @PaidValue, @PremiumCounts, @PremiumValue, @VoucherNo);
        SELECT @NewID;
        RETURN;
    END
    IF @Type = N'UpdateMaster'
    BEGIN
        UPDATE Tbl_Premiums SET CustomerID = @CustomerID, PremiumDate = @PremiumDate, FirstPaid = @FirstPaid, PaidValue = @PaidValue,
            PremiumCounts = @PremiumCounts, PremiumValue = @PremiumValue, VoucherNo = @VoucherNo
        WHERE ID = @ID;
        RETURN;
    END
    IF @Type = N'InsertSlave'
    BEGIN
        SELECT @NewID = ISNULL(MAX(ID), 0) + 1 FROM Tbl_SlavePremium;
        INSERT INTO Tbl_SlavePremium (ID, MasterID, PremiumDate, PremiumValue, Payback)
        VALUES (@NewID, @MasterID, @SlavePremiumDate, @SlavePremiumValue, @Payback);
        SELECT @NewID;
        RETURN;
    END
    IF @Type = N'UpdateSlave'
    BEGIN
        UPDATE Tbl_SlavePremium SET PremiumDate = @SlavePremiumDate, PremiumValue = @SlavePremiumValue, Payback = @Payback
        WHERE ID = @SlaveID AND MasterID = @MasterID;
        RETURN;
    END
    IF @Type = N'GetSlavePremiums'
    BEGIN
        SELECT * FROM Tbl_SlavePremium WHERE MasterID = @ID ORDER BY PremiumDate;
        RETURN;
    END
    IF @Type = N'GetTotalValue'
    BEGIN
        SELECT ISNULL(SUM(p.PremiumValue), 0) AS TotalValue, ISNULL(SUM(p.PaidValue), 0) AS PaidValue,
               ISNULL((SELECT SUM(s.PremiumValue) FROM Tbl_SlavePremium s INNER JOIN Tbl_Premiums p2 ON p2.ID = s.MasterID
                       WHERE p2.CustomerID = @CustomerID AND s.Payback = 0), 0) AS RemainingValue
        FROM Tbl_Premiums p WHERE p.CustomerID = @CustomerID;
        RETURN;
    END
    IF @Type = N'GetPremiumForRptBydateAndCust'
    BEGIN
        SELECT p.ID, c.Cust_Name, c.Cust_Phone, p.VoucherNo, s.PremiumDate, s.PremiumValue, s.Payback
        FROM Tbl_Premiums p INNER JOIN Tbl_SlavePremium s ON s.MasterID = p.ID
        LEFT OUTER JOIN Customers c ON c.Cust_ID = p.CustomerID
        WHERE (p.CustomerID = @CustomerID OR ISNULL(@CustomerID, -1) = -1) AND s.PremiumDate BETWEEN @FromDate AND @ToDate
        ORDER BY s.PremiumDate;
        RETURN;
    END
END
GO

-- Ledger entry of one sales invoice (AccountDataAccess.InsertTranDay): cash debit, sales and
-- tax credits under the invoice voucher type. RETURN 1 when written.
CREATE PROCEDURE [dbo].[InsertTranDay]
    @InvNO int = NULL, @SettingVtinv int = NULL, @SettingCashAccount nvarchar(450) = NULL, @Sell_Date datetime = NULL,
    @PaidValue float = NULL, @Month int = NULL, @year int = NULL, @SettingTax16 nvarchar(450) = NULL, @Tax float = NULL,
    @SettingSalesAccount nvarchar(450) = NULL, @Tot float = NULL
AS
BEGIN
    DELETE FROM Acc_Tran_day WHERE VoutcherTypeNo = @SettingVtinv AND Vo_no = @InvNO;
    INSERT INTO Acc_Tran_day (VoutcherTypeNo, Vo_no, TranNumber, Vo_date, AccountDetailNO, Debt, Credit, Month, Year, Subject, CompanyID, BranchID)
    VALUES (@SettingVtinv, @InvNO, 1, @Sell_Date, @SettingCashAccount, @PaidValue, 0, @Month, @year, N'Invoice ' + CAST(@InvNO AS nvarchar(20)), 1, 1);
    INSERT INTO Acc_Tran_day (VoutcherTypeNo, Vo_no, TranNumber, Vo_date, AccountDetailNO, Debt, Credit, Month, Year, Subject, CompanyID, BranchID)
    VALUES (@SettingVtinv, @InvNO, 2, @Sell_Date, @SettingSalesAccount, 0, @Tot, @Month, @year, N'Invoice ' + CAST(@InvNO AS nvarchar(20)), 1, 1);
    IF ISNULL(@Tax, 0) <> 0
        INSERT INTO Acc_Tran_day (VoutcherTypeNo, Vo_no, TranNumber, Vo_date, AccountDetailNO, Debt, Credit, Month, Year, Subject, CompanyID, BranchID)
        VALUES (@SettingVtinv, @InvNO, 3, @Sell_Date, @SettingTax16, 0, @Tax, @Month, @year, N'Invoice ' + CAST(@InvNO AS nvarchar(20)), 1, 1);
    RETURN 1;
END
GO
-- Stock quantities per store (PrintCrystalReport: stock reports). @MasterStore 1 gives the
-- product's own quantity, 0 the quantity per store; 0 for @Cat_No/@P_SubCat_No means all.
CREATE PROCEDURE [dbo].[Get_QtyINStore] @MasterStore bit = 0, @P_SubCat_No int = 0, @Cat_No int = 0, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    IF @MasterStore = 1
        SELECT p.P_Store_No, p.P_ID, p.P_Store_No AS StoreNo, ISNULL(p.P_Cost, 0) AS avgNew, ISNULL(p.P_Current_Qnty, 0) AS SCQTY,
               ISNULL(p.P_Current_Qnty, 0) AS SQty, p.P_ADesc AS name, p.P_EDesc, p.P_Barcode
        FROM Products p
        WHERE p.CompID = @CompID AND p.BranchID = @BranchID
          AND (ISNULL(@Cat_No, 0) = 0 OR p.P_Cat_No = @Cat_No) AND (ISNULL(@P_SubCat_No, 0) = 0 OR p.P_SubCat_No = @P_SubCat_No)
        ORDER BY p.P_ID;
    ELSE
        SELECT p.P_Store_No, p.P_ID, q.StoreNo, ISNULL(q.P_Cost, 0) AS avgNew, ISNULL(p.P_Current_Qnty, 0) AS SCQTY,
               ISNULL(q.P_Current_Qnty, 0) AS SQty, p.P_ADesc AS name, p.P_EDesc, p.P_Barcode
        FROM Products p INNER JOIN MultiStoreQuantity q ON q.ProductNo = p.P_ID AND q.CompID = p.CompID AND q.BranchID = p.BranchID
        WHERE p.CompID = @CompID AND p.BranchID = @BranchID
          AND (ISNULL(@Cat_No, 0) = 0 OR p.P_Cat_No = @Cat_No) AND (ISNULL(@P_SubCat_No, 0) = 0 OR p.P_SubCat_No = @P_SubCat_No)
        ORDER BY p.P_ID, q.StoreNo;
END
GO
-- Quantities bought, sold and returned per item between two dates.
CREATE PROCEDURE [dbo].[Get_QtyINStoreBetwennToDate] @d1 date = NULL, @D2 date = NULL, @Branch_No int = NULL
AS
BEGIN
    SELECT p.P_ID, p.P_Barcode, p.P_ADesc, p.P_EDesc,
           ISNULL((SELECT SUM(s.Qty) FROM SlavePurchase s INNER JOIN MasterPurchase m ON m.Purchase_No = s.Purchase_No AND m.Branch_No = s.BranchID
                   WHERE s.Item_Barcode = p.P_Barcode AND m.Branch_No = @Branch_No AND CAST(m.Sell_Date AS date) BETWEEN @d1 AND @D2), 0) AS PurchaseQty,
           ISNULL((SELECT SUM(s.Qty) FROM SlaveInv s INNER JOIN MasterInvoice m ON m.Invoice_No = s.Inv_No AND m.point_No = s.POSNo AND m.Branch_No = s.BranchNo
                   WHERE s.Item_Barcode = p.P_Barcode AND m.Branch_No = @Branch_No AND m.Sell_Date BETWEEN @d1 AND @D2), 0) AS SalesQty,
           ISNULL((SELECT SUM(r.Qty) FROM SlaveReturnsProduct r INNER JOIN MasterReturnsProduct mr ON mr.Master_No = r.Slave_No AND mr.point_No = r.PosNo AND mr.Branch_No = r.BranchNo
                   WHERE r.Item_Barcode = p.P_Barcode AND mr.Branch_No = @Branch_No AND CAST(mr.Return_Date AS date) BETWEEN @d1 AND @D2), 0) AS ReturnQty,
           ISNULL(p.P_Current_Qnty, 0) AS CurrentQty
    FROM Products p
    WHERE p.BranchID = @Branch_No
    ORDER BY p.P_ID;
END
GO
-- Movements of one item (purchases in, sales out, returns in) between two dates.
CREATE PROCEDURE [dbo].[SP_GetItemTransaction]
    @ItemNo nvarchar(50) = NULL, @StoreNo int = NULL, @FromDate datetime = NULL, @ToDate datetime = NULL, @BranchID int = NULL, @CompID int = NULL
AS
BEGIN
    SELECT N'Purchase' AS TransType, m.Purchase_No AS DocNo, m.Sell_Date AS DocDate, s.Qty AS QtyIn, CAST(0 AS float) AS QtyOut, s.Unit_Price AS Price
    FROM MasterPurchase m INNER JOIN SlavePurchase s ON s.Purchase_No = m.Purchase_No AND s.BranchID = m.Branch_No
    WHERE s.Item_Barcode = @ItemNo AND m.Branch_No = @BranchID AND m.Company_No = @CompID AND m.Sell_Date BETWEEN @FromDate AND @ToDate
      AND (ISNULL(@StoreNo, 0) = 0 OR m.Store_No = @StoreNo)
    UNION ALL
    SELECT N'Sale', m.Invoice_No, m.Sell_Date, CAST(0 AS float), s.Qty, s.Sell_Price
    FROM MasterInvoice m INNER JOIN SlaveInv s ON s.Inv_No = m.Invoice_No AND s.POSNo = m.point_No AND s.BranchNo = m.Branch_No
    WHERE s.Item_Barcode = @ItemNo AND m.Branch_No = @BranchID AND m.Sell_Date BETWEEN CAST(@FromDate AS date) AND CAST(@ToDate AS date)
      AND (ISNULL(@StoreNo, 0) = 0 OR m.Store_No = @StoreNo)
    UNION ALL
    SELECT N'Return', mr.Master_No, mr.Return_Date, r.Qty, CAST(0 AS float), r.Sell_Price
    FROM MasterReturnsProduct mr INNER JOIN SlaveReturnsProduct r ON r.Slave_No = mr.Master_No AND r.PosNo = mr.point_No AND r.BranchNo = mr.Branch_No
    WHERE r.Item_Barcode = @ItemNo AND mr.Branch_No = @BranchID AND mr.Return_Date BETWEEN @FromDate AND @ToDate
      AND (ISNULL(@StoreNo, 0) = 0 OR mr.Store_No = @StoreNo)
    ORDER BY DocDate;
END
GO
-- Purchase prices of one item from each supplier between two dates.
CREATE PROCEDURE [dbo].[SP_GetSuppliersCompare]
    @ItemNo nvarchar(50) = NULL, @FromDate datetime = NULL, @ToDate datetime = NULL, @StoreNo int = NULL, @WithTax int = 0, @BranchID int = NULL, @CompID int = NULL
AS
BEGIN
    SELECT sp.Sup_ID, sp.Sup_Name, COUNT(*) AS PurchaseCount, SUM(s.Qty) AS Qty,
           MIN(CASE WHEN @WithTax = 1 THEN s.Unit_Price * (1 + ISNULL(s.Tax_Per, 0)) ELSE s.Unit_Price END) AS MinPrice,
           MAX(CASE WHEN @WithTax = 1 THEN s.Unit_Price * (1 + ISNULL(s.Tax_Per, 0)) ELSE s.Unit_Price END) AS MaxPrice,
           AVG(CASE WHEN @WithTax = 1 THEN s.Unit_Price * (1 + ISNULL(s.Tax_Per, 0)) ELSE s.Unit_Price END) AS AvgPrice
    FROM MasterPurchase m INNER JOIN SlavePurchase s ON s.Purchase_No = m.Purchase_No AND s.BranchID = m.Branch_No
    INNER JOIN Suppliers sp ON sp.Sup_ID = m.Supplier_No
    WHERE s.Item_Barcode = @ItemNo AND m.Branch_No = @BranchID AND m.Company_No = @CompID AND m.Sell_Date BETWEEN @FromDate AND @ToDate
      AND (ISNULL(@StoreNo, 0) = 0 OR m.Store_No = @StoreNo)
    GROUP BY sp.Sup_ID, sp.Sup_Name
    ORDER BY AvgPrice;
END
GO
-- Stocktaking (inventory count) report: quantity per item and store with its value.
CREATE PROCEDURE [dbo].[SP_GetJard]
    @ReportType nvarchar(50) = NULL, @FDate datetime = NULL, @TDate datetime = NULL, @Store int = 0, @ItemGroup int = 0,
    @Barcode nvarchar(50) = N'', @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    SELECT p.P_ID, p.P_Barcode, p.P_ADesc, p.P_EDesc, q.StoreNo, s.Store_AName, s.Store_EName,
           ISNULL(q.P_Current_Qnty, 0) AS Qty, ISNULL(q.P_Cost, p.P_Cost) AS Cost,
           ISNULL(q.P_Current_Qnty, 0) * ISNULL(q.P_Cost, ISNULL(p.P_Cost, 0)) AS TotalCost, p.P_Price1
    FROM Products p
    INNER JOIN MultiStoreQuantity q ON q.ProductNo = p.P_ID AND q.CompID = p.CompID AND q.BranchID = p.BranchID
    LEFT OUTER JOIN Stores s ON s.Store_ID = q.StoreNo AND s.CompID = q.CompID
    WHERE p.CompID = @CompID AND p.BranchID = @BranchID
      AND (ISNULL(@Store, 0) = 0 OR q.StoreNo = @Store) AND (ISNULL(@ItemGroup, 0) = 0 OR p.P_SubCat_No = @ItemGroup)
      AND (ISNULL(@Barcode, N'') = N'' OR p.P_Barcode = @Barcode)
    ORDER BY q.StoreNo, p.P_ID;
END
GO
-- Products whose validity ends within @NoOfDays days.
CREATE PROCEDURE [dbo].[SP_GetItemExpiary] @NoOfDays int = 0
AS
BEGIN
    SELECT P_ID, P_Barcode, P_ADesc, P_EDesc, P_Current_Qnty, DateValidPeriod,
           DATEDIFF(day, CAST(GETDATE() AS date), DateValidPeriod) AS RemainingDays
    FROM Products
    WHERE DateValidPeriod IS NOT NULL AND DATEDIFF(day, CAST(GETDATE() AS date), DateValidPeriod) <= @NoOfDays
    ORDER BY DateValidPeriod;
END
GO
-- Credit customers' open amounts by age (credit invoices less receipts).
CREATE PROCEDURE [dbo].[SP_GetAgingCreditCustomer] @FromDate datetime = NULL, @ToDate datetime = NULL
AS
BEGIN
    SELECT c.Cust_ID, c.Cust_Name, c.Cust_Phone,
           SUM(CASE WHEN DATEDIFF(day, m.Sell_Date, @ToDate) <= 30 THEN m.Paid_Value ELSE 0 END) AS Days30,
           SUM(CASE WHEN DATEDIFF(day, m.Sell_Date, @ToDate) > 30 AND DATEDIFF(day, m.Sell_Date, @ToDate) <= 60 THEN m.Paid_Value ELSE 0 END) AS Days60,
           SUM(CASE WHEN DATEDIFF(day, m.Sell_Date, @ToDate) > 60 AND DATEDIFF(day, m.Sell_Date, @ToDate) <= 90 THEN m.Paid_Value ELSE 0 END) AS Days90,
           SUM(CASE WHEN DATEDIFF(day, m.Sell_Date, @ToDate) > 90 THEN m.Paid_Value ELSE 0 END) AS DaysOver90,
           SUM(m.Paid_Value) AS TotalCredit,
           ISNULL((SELECT SUM(v.Receipt_Voucher_Val) FROM Receipt_Vouchers v WHERE v.Receipt_From = c.Cust_ID
                   AND v.Receipt_Voucher_Date BETWEEN @FromDate AND @ToDate), 0) AS TotalReceipts
    FROM MasterInvoice m INNER JOIN Customers c ON c.Cust_ID = m.Customer_No
    WHERE m.payment_type_No = 7 AND m.Sell_Date BETWEEN CAST(@FromDate AS date) AND CAST(@ToDate AS date)
    GROUP BY c.Cust_ID, c.Cust_Name, c.Cust_Phone
    ORDER BY c.Cust_Name;
END
GO
-- Sales per customer between two dates (@Type: payment type, '' or -1 all; @Cust -1 all).
CREATE PROCEDURE [dbo].[SP_InvoicCust] @date1 datetime = NULL, @date2 datetime = NULL, @Type nvarchar(20) = '', @Cust int = -1, @BranchNo int = -1
AS
BEGIN
    SELECT m.Invoice_No, m.Sell_Date, CONVERT(nvarchar(15), m.Sell_Time, 8) AS Sell_Time, c.Cust_ID, c.Cust_Name, pt.ADesc, pt.EDesc, m.Paid_Value
    FROM MasterInvoice m INNER JOIN Customers c ON c.Cust_ID = m.Customer_No
    LEFT OUTER JOIN PaymentsTypes pt ON pt.Pymnt_Type_ID = m.payment_type_No
    WHERE m.Sell_Date BETWEEN CAST(@date1 AS date) AND CAST(@date2 AS date)
      AND (ISNULL(@Type, '') IN ('', '-1') OR m.payment_type_No = @Type) AND (ISNULL(@Cust, -1) = -1 OR m.Customer_No = @Cust)
      AND (ISNULL(@BranchNo, -1) = -1 OR m.Branch_No = @BranchNo)
    ORDER BY c.Cust_Name, m.Sell_Time;
END
GO
CREATE PROCEDURE [dbo].[SP_InvoicCust2] @date1 datetime = NULL, @date2 datetime = NULL, @Cust int = -1, @CustomerGroups int = -1, @BranchNo int = -1
AS
BEGIN
    SELECT c.Cust_ID, c.Cust_Name, g.Cust_Group_Name, COUNT(m.Invoice_No) AS InvoiceCount, SUM(m.Paid_Value) AS Paid_Value
    FROM MasterInvoice m INNER JOIN Customers c ON c.Cust_ID = m.Customer_No
    LEFT OUTER JOIN CustomersGroups g ON g.Cust_Group_ID = c.Cust_Grp_No AND g.BranchID = c.BranchID
    WHERE m.Sell_Date BETWEEN CAST(@date1 AS date) AND CAST(@date2 AS date)
      AND (ISNULL(@Cust, -1) = -1 OR m.Customer_No = @Cust) AND (ISNULL(@CustomerGroups, -1) = -1 OR c.Cust_Grp_No = @CustomerGroups)
      AND (ISNULL(@BranchNo, -1) = -1 OR m.Branch_No = @BranchNo)
    GROUP BY c.Cust_ID, c.Cust_Name, g.Cust_Group_Name
    ORDER BY c.Cust_Name;
END
GO
-- Products with their supplier, by sub and main category (0 = all).
CREATE PROCEDURE [dbo].[SP_prodectWithSuppler] @Sub int = 0, @main int = 0, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    SELECT p.P_ID, p.P_Barcode, p.P_ADesc, p.P_EDesc, p.P_Cost, p.P_Price1, p.P_Current_Qnty, sp.Sup_ID, sp.Sup_Name
    FROM Products p LEFT OUTER JOIN Suppliers sp ON sp.Sup_ID = p.SupplierNo
    WHERE p.CompID = @CompID AND p.BranchID = @BranchID
      AND (ISNULL(@Sub, 0) = 0 OR p.P_SubCat_No = @Sub) AND (ISNULL(@main, 0) = 0 OR p.P_Cat_No = @main)
    ORDER BY sp.Sup_Name, p.P_ID;
END
GO
-- Quantity in stock per product of one sub category.
CREATE PROCEDURE [dbo].[SpSelectQtySub] @SubCat int = NULL
AS
BEGIN
    SELECT P_ID, P_Barcode, P_ADesc, P_EDesc, ISNULL(P_Current_Qnty, 0) AS P_Current_Qnty, P_Cost, P_Price1
    FROM Products WHERE P_SubCat_No = @SubCat ORDER BY P_ID;
END
GO
-- Sales per tax rate and sub category with the average price (@Tax_Per/@SubCate -1 = all).
CREATE PROCEDURE [dbo].[SP_Select_TotalSales_ByAvergage]
    @StartDate datetime = NULL, @EndDate datetime = NULL, @BranchNo int = -1, @Tax_Per float = -1, @SubCate int = -1
AS
BEGIN
    SELECT s.Item_Barcode, MAX(s.Ptoducts_Desc) AS Ptoducts_Desc, s.Sub_Cat_ID, s.Tax_Per, SUM(s.Qty) AS Qty,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0))) AS Total,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0))) / CASE WHEN SUM(s.Qty) = 0 THEN 1 ELSE SUM(s.Qty) END AS AvgPrice
    FROM MasterInvoice m INNER JOIN SlaveInv s ON s.Inv_No = m.Invoice_No AND s.POSNo = m.point_No AND s.BranchNo = m.Branch_No
    WHERE m.Sell_Time BETWEEN @StartDate AND @EndDate AND (ISNULL(@BranchNo, -1) = -1 OR m.Branch_No = @BranchNo)
      AND (ISNULL(@Tax_Per, -1) = -1 OR s.Tax_Per = @Tax_Per) AND (ISNULL(@SubCate, -1) = -1 OR s.Sub_Cat_ID = @SubCate)
    GROUP BY s.Item_Barcode, s.Sub_Cat_ID, s.Tax_Per
    ORDER BY s.Sub_Cat_ID, s.Item_Barcode;
END
GO
CREATE PROCEDURE [dbo].[SP_Select_TotalSales_ByAvergageSummary]
    @StartDate datetime = NULL, @EndDate datetime = NULL, @BranchNo int = -1, @Tax_Per float = -1, @SubCate int = -1
AS
BEGIN
    SELECT s.Sub_Cat_ID, MAX(sc.Sub_Cat_ADesc) AS Sub_Cat_ADesc, MAX(sc.Sub_Cat_EDesc) AS Sub_Cat_EDesc, SUM(s.Qty) AS Qty,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0))) AS Total
    FROM MasterInvoice m INNER JOIN SlaveInv s ON s.Inv_No = m.Invoice_No AND s.POSNo = m.point_No AND s.BranchNo = m.Branch_No
    LEFT OUTER JOIN SubCategories sc ON sc.Sub_Cat_ID = s.Sub_Cat_ID AND sc.BranchID = m.Branch_No
    WHERE m.Sell_Time BETWEEN @StartDate AND @EndDate AND (ISNULL(@BranchNo, -1) = -1 OR m.Branch_No = @BranchNo)
      AND (ISNULL(@Tax_Per, -1) = -1 OR s.Tax_Per = @Tax_Per) AND (ISNULL(@SubCate, -1) = -1 OR s.Sub_Cat_ID = @SubCate)
    GROUP BY s.Sub_Cat_ID
    ORDER BY s.Sub_Cat_ID;
END
GO
-- Serial numbers of an item in stock: brought in on its card or a purchase (Vou_No) and not sold
-- since (the item card lists them; the sales screen's serial window ticks them for a sale).
CREATE PROCEDURE [dbo].[SP_SelectSerialMove] @Prodact nvarchar(255) = NULL
AS
BEGIN
    SELECT sm.SerialNumberID, sm.Prodact, sm.Vou_No
    FROM SerialMove sm
    WHERE sm.Prodact = @Prodact AND ISNULL(sm.Vou_No, 0) <> 0
      AND NOT EXISTS (SELECT 1 FROM SerialMove s WHERE s.SerialNumberID = sm.SerialNumberID AND s.Prodact = sm.Prodact AND ISNULL(s.Inv_No, 0) <> 0)
    ORDER BY sm.SerialNumberID;
END
GO
CREATE PROCEDURE [dbo].[SP_SelectSerialMovePur] @Prodact nvarchar(255) = NULL
AS
BEGIN
    SELECT sm.SerialNumberID, sm.Prodact, sm.Vou_No, mp.Sell_Date AS Vou_Date, sm.RVou_No
    FROM SerialMove sm LEFT OUTER JOIN MasterPurchase mp ON mp.Purchase_No = sm.Vou_No
    WHERE sm.Prodact = @Prodact AND ISNULL(sm.Vou_No, 0) <> 0
    ORDER BY sm.SerialNumberID;
END
GO
-- Delivery drivers (DriversData): the users marked as drivers (Phone_No 'd'/'D').
CREATE PROCEDURE [dbo].[SP_Drivers] @Type nvarchar(50) = NULL
AS
BEGIN
    SELECT Users_ID AS ID, User_Full_Name AS DriverName FROM Users
    WHERE Phone_No IN (N'd', N'D') ORDER BY User_Full_Name;
END
GO
-- Cost of the goods of one purchase with its bonus quantity spread over the paid quantity.
CREATE PROCEDURE [dbo].[SP_UpdateProductCostsWithBouns] @Barcode nvarchar(50) = NULL, @CompID int = NULL, @BranchID int = NULL, @StoreNo int = NULL
AS
BEGIN
    DECLARE @Qty float, @Value float;
    SELECT @Qty = SUM(Qty + ISNULL(Bouns, 0)), @Value = SUM(Qty * Unit_Price * (1 - ISNULL(Discount_Per, 0)))
    FROM SlavePurchase WHERE Item_Barcode = @Barcode AND CompID = @CompID AND BranchID = @BranchID;
    IF ISNULL(@Qty, 0) = 0 RETURN;
    UPDATE Products SET P_Cost = @Value / @Qty, lastcost = @Value / @Qty WHERE P_Barcode = @Barcode AND CompID = @CompID AND BranchID = @BranchID;
    UPDATE MultiStoreQuantity SET P_Cost = @Value / @Qty, lastcost = @Value / @Qty
    WHERE ProductNo = (SELECT TOP 1 P_ID FROM Products WHERE P_Barcode = @Barcode AND CompID = @CompID AND BranchID = @BranchID)
      AND StoreNo = @StoreNo AND CompID = @CompID AND BranchID = @BranchID;
END
GO
-- Recomputes every product's quantity from its stores (@Type UpdateAllData).
CREATE PROCEDURE [dbo].[SP_UpdateCurrentQty] @Type nvarchar(50) = NULL, @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    UPDATE Products SET P_Current_Qnty = ISNULL((SELECT SUM(q.P_Current_Qnty) FROM MultiStoreQuantity q
        WHERE q.ProductNo = Products.P_ID AND q.CompID = Products.CompID AND q.BranchID = Products.BranchID), 0)
    WHERE CompID = @CompID AND BranchID = @BranchID;
END
GO
-- Loyalty points of one invoice onto the customer's points card.
CREATE PROCEDURE [dbo].[SP_PointsCalculation] @PointsCard nvarchar(255) = NULL, @Invoice_No int = NULL
AS
BEGIN
    DECLARE @Points decimal(18,3);
    SELECT @Points = ISNULL(SUM(s.Qty * ISNULL(p.P_Points, 0)), 0)
    FROM SlaveInv s INNER JOIN Products p ON p.P_Barcode = s.Item_Barcode AND p.BranchID = s.BranchNo
    WHERE s.Inv_No = @Invoice_No;
    IF EXISTS (SELECT 1 FROM PointCard WHERE PointCardNo = @PointsCard)
        UPDATE PointCard SET TotalOfPoint = ISNULL(TotalOfPoint, 0) + @Points, CountPoint = ISNULL(CountPoint, 0) + 1 WHERE PointCardNo = @PointsCard;
    ELSE
        INSERT INTO PointCard (PointCardNo, TotalOfPoint, CountPoint) VALUES (@PointsCard, @Points, 1);
END
GO
-- Sets the paid value of credit invoices from the customers' receipt vouchers.
CREATE PROCEDURE [dbo].[SP_UpdatePaymentsByCustomers]
AS
BEGIN
    UPDATE Customers SET Cust_Max = ISNULL(Cust_Max, 0) WHERE 1 = 0;
    UPDATE MasterInvoice SET Payment_Value = ISNULL((SELECT SUM(v.Receipt_Voucher_Val) FROM Receipt_Vouchers v
        WHERE v.InvoiceID = MasterInvoice.Invoice_No AND v.Receipt_From = MasterInvoice.Customer_No), 0)
    WHERE payment_type_No = 7;
END
GO
-- Invoices with the same number twice (InvoiceDataAcces.CheckReSequenceInvoices).
CREATE PROCEDURE [dbo].[SP_ReSequenceInvoice] @Type nvarchar(50) = NULL
AS
BEGIN
    IF @Type = N'CheckDuplicateInvoice'
        SELECT Invoice_No, point_No, Branch_No, COUNT(*) AS Repeated
        FROM MasterInvoice GROUP BY Invoice_No, point_No, Branch_No HAVING COUNT(*) > 1;
END
GO
-- Screen search procedures called through sqlH's SqlHelper with (where, order by) texts.
CREATE PROCEDURE [dbo].[sp_Offers_Items_Search] @MyWhere nvarchar(max) = NULL, @MyOrder nvarchar(max) = NULL
AS
BEGIN
    DECLARE @Sql nvarchar(max);
    SET @Sql = N'SELECT * FROM Combo_Items ' + ISNULL(@MyWhere, N'') + N' ' + ISNULL(@MyOrder, N'');
    EXEC (@Sql);
END
GO
CREATE PROCEDURE [dbo].[sp_Offers_Items_Update] @Combo_ID int = NULL, @Combo_Item_ID int = NULL, @Qty float = NULL
AS
BEGIN
    UPDATE Combo_Items SET Qty = @Qty WHERE Combo_ID = @Combo_ID AND Combo_Item_ID = @Combo_Item_ID;
END
GO
CREATE PROCEDURE [dbo].[sp_SubCategories_Search] @MyWhere nvarchar(max) = NULL, @MyOrder nvarchar(max) = NULL
AS
BEGIN
    DECLARE @Sql nvarchar(max);
    SET @Sql = N'SELECT * FROM SubCategories ' + ISNULL(@MyWhere, N'') + N' ' + ISNULL(@MyOrder, N'');
    EXEC (@Sql);
END
GO
CREATE PROCEDURE [dbo].[sp_Products_Search] @MyWhere nvarchar(max) = NULL, @MyOrder nvarchar(max) = NULL
AS
BEGIN
    DECLARE @Sql nvarchar(max);
    SET @Sql = N'SELECT * FROM Products ' + ISNULL(@MyWhere, N'') + N' ' + ISNULL(@MyOrder, N'');
    EXEC (@Sql);
END
GO
CREATE PROCEDURE [dbo].[sp_Flavors_Search] @MyWhere nvarchar(max) = NULL, @MyOrder nvarchar(max) = NULL
AS
BEGIN
    DECLARE @Sql nvarchar(max);
    SET @Sql = N'SELECT * FROM Flavors ' + ISNULL(@MyWhere, N'') + N' ' + ISNULL(@MyOrder, N'');
    EXEC (@Sql);
END
GO
CREATE PROCEDURE [dbo].[sp_MaterialBalanceSettings_Search] @MyWhere nvarchar(max) = NULL, @MyOrder nvarchar(max) = NULL
AS
BEGIN
    DECLARE @Sql nvarchar(max);
    SET @Sql = N'SELECT * FROM MaterialBalanceSettings ' + ISNULL(@MyWhere, N'') + N' ' + ISNULL(@MyOrder, N'');
    EXEC (@Sql);
END
GO
CREATE PROCEDURE [dbo].[sp_MaterialBalanceSettings_Delete] @Mywhere nvarchar(max) = NULL
AS
BEGIN
    DECLARE @Sql nvarchar(max);
    SET @Sql = N'DELETE FROM MaterialBalanceSettings ' + ISNULL(@Mywhere, N'');
    EXEC (@Sql);
END
GO
CREATE PROCEDURE [dbo].[sp_MaterialBalanceSettings_Insert]
    @SettingNo int = NULL, @SettingName nvarchar(255) = NULL, @MainGroup int = NULL, @SubGroup int = NULL, @KeyPrfix nvarchar(50) = NULL,
    @ExportType int = NULL, @FilePath nvarchar(255) = NULL, @Waight float = NULL, @Price float = NULL, @PCharCount nvarchar(50) = NULL
AS
BEGIN
    INSERT INTO MaterialBalanceSettings (SettingNo, SettingName, MainGroup, SubGroup, KeyPrfix, ExportType, FilePath, Waight, Price, PCharCount)
    VALUES (@SettingNo, @SettingName, @MainGroup, @SubGroup, @KeyPrfix, @ExportType, @FilePath, @Waight, @Price, @PCharCount);
END
GO
CREATE PROCEDURE [dbo].[sp_MaterialBalanceSettings_Update]
    @SettingNo int = NULL, @SettingName nvarchar(255) = NULL, @MainGroup int = NULL, @SubGroup int = NULL, @KeyPrfix nvarchar(50) = NULL,
    @ExportType int = NULL, @FilePath nvarchar(255) = NULL, @Waight float = NULL, @Price float = NULL, @PCharCount nvarchar(50) = NULL
AS
BEGIN
    UPDATE MaterialBalanceSettings SET SettingName = @SettingName, MainGroup = @MainGroup, SubGroup = @SubGroup, KeyPrfix = @KeyPrfix,
        ExportType = @ExportType, FilePath = @FilePath, Waight = @Waight, Price = @Price, PCharCount = @PCharCount
    WHERE SettingNo = @SettingNo;
END
GO
CREATE PROCEDURE [dbo].[sp_IncomingVouchers_Master_Search] @MyWhere nvarchar(max) = NULL, @MyOrder nvarchar(max) = NULL
AS
BEGIN
    DECLARE @Sql nvarchar(max);
    SET @Sql = N'SELECT * FROM IncomingVoucher_Master ' + ISNULL(@MyWhere, N'') + N' ' + ISNULL(@MyOrder, N'');
    EXEC (@Sql);
END
GO
CREATE PROCEDURE [dbo].[sp_IncomingVouchers_Master_Delete] @Mywhere nvarchar(max) = NULL
AS
BEGIN
    DECLARE @Sql nvarchar(max);
    SET @Sql = N'DELETE FROM IncomingVoucher_Master ' + ISNULL(@Mywhere, N'');
    EXEC (@Sql);
END
GO
CREATE PROCEDURE [dbo].[sp_IncomingVouchers_Master_Insert]
    @IncomVouch_M_ID int = NULL, @IncomVouch_M_Srl int = NULL, @Store_No int = NULL, @Notes nvarchar(255) = NULL, @IncomVouch_InDate datetime = NULL,
    @RequestDate datetime = NULL, @CusvenNo int = NULL, @IncomVouch_Cusven int = NULL
AS
BEGIN
    INSERT INTO IncomingVoucher_Master (IncomVouch_M_ID, IncomVouch_M_Srl, Store_No, Notes, IncomVouch_InDate, RequestDate, CusvenNo, IncomVouch_Cusven)
    VALUES (@IncomVouch_M_ID, @IncomVouch_M_Srl, @Store_No, @Notes, @IncomVouch_InDate, @RequestDate, @CusvenNo, @IncomVouch_Cusven);
END
GO
CREATE PROCEDURE [dbo].[sp_IncomingVouchers_Master_Update]
    @IncomVouch_M_ID int = NULL, @IncomVouch_M_Srl int = NULL, @Store_No int = NULL, @Notes nvarchar(255) = NULL, @IncomVouch_InDate datetime = NULL,
    @RequestDate datetime = NULL, @CusvenNo int = NULL, @IncomVouch_Cusven int = NULL
AS
BEGIN
    UPDATE IncomingVoucher_Master SET IncomVouch_M_Srl = @IncomVouch_M_Srl, Store_No = @Store_No, Notes = @Notes, IncomVouch_InDate = @IncomVouch_InDate,
        RequestDate = @RequestDate, CusvenNo = @CusvenNo, IncomVouch_Cusven = @IncomVouch_Cusven
    WHERE IncomVouch_M_ID = @IncomVouch_M_ID;
END
GO
-- Branch copies (BranchsData): master data and accounts from one branch to another, only rows
-- the target branch does not hold yet. Result: Success (1/0) and Msg.
CREATE PROCEDURE [dbo].[CopyBranch_AllMastersAnd2Users_Safe] @CompID int = NULL, @FromBranch int = NULL, @ToBranch int = NULL
AS
BEGIN
    IF @FromBranch = @ToBranch OR NOT EXISTS (SELECT 1 FROM Branchs WHERE BranchNo = @ToBranch AND CompID = @CompID)
    BEGIN
        SELECT 0 AS Success, N'The target branch is the source or does not exist' AS Msg;
        RETURN;
    END
    INSERT INTO MainCategories (Cat_ID, Cat_ADesc, Cat_EDesc, BranchID, CompID)
    SELECT Cat_ID, Cat_ADesc, Cat_EDesc, @ToBranch, CompID FROM MainCategories x
    WHERE x.CompID = @CompID AND x.BranchID = @FromBranch AND NOT EXISTS (SELECT 1 FROM MainCategories y WHERE y.Cat_ID = x.Cat_ID AND y.CompID = @CompID AND y.BranchID = @ToBranch);
    INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, MainCategory_ID, IsVisible, IsCombo, Sub_Cat_Printer, Secondary_Printer, IsVisibleInPurchases, Sub_Cat_Image, CompID, BranchID)
    SELECT Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, MainCategory_ID, IsVisible, IsCombo, Sub_Cat_Printer, Secondary_Printer, IsVisibleInPurchases, Sub_Cat_Image, CompID, @ToBranch FROM SubCategories x
    WHERE x.CompID = @CompID AND x.BranchID = @FromBranch AND NOT EXISTS (SELECT 1 FROM SubCategories y WHERE y.Sub_Cat_ID = x.Sub_Cat_ID AND y.CompID = @CompID AND y.BranchID = @ToBranch);
    INSERT INTO Products (P_ID, P_SubCat_No, P_Barcode, p_SrlNo, P_ADesc, P_Unit_No, P_Cat_No, P_Store_No, P_Tax, P_Price1, P_Price2, P_Price3, P_Services, P_Discount,
        P_Current_Qnty, P_Min_Qnty, P_Max_Qnty, P_Notes, P_Start_Qty, P_Cost, P_Points, P_Image, P_EDesc, P_IsActive, P_IsVisible, P_ImagePath, Product_Quantity, IsScale,
        UpperDiscount, firstCost, lastcost, LowerCost, HeightCost, DisplayScreenImage, SupplierNo, ValidPeriod, QtyLessThanZero, ManufacturingQty, Deducted_expense,
        DateValidPeriod, EBT, RequestID, BranchID, CompID)
    SELECT P_ID, P_SubCat_No, P_Barcode, p_SrlNo, P_ADesc, P_Unit_No, P_Cat_No, P_Store_No, P_Tax, P_Price1, P_Price2, P_Price3, P_Services, P_Discount,
        0, P_Min_Qnty, P_Max_Qnty, P_Notes, 0, P_Cost, P_Points, P_Image, P_EDesc, P_IsActive, P_IsVisible, P_ImagePath, Product_Quantity, IsScale,
        UpperDiscount, firstCost, lastcost, LowerCost, HeightCost, DisplayScreenImage, SupplierNo, ValidPeriod, QtyLessThanZero, ManufacturingQty, Deducted_expense,
        DateValidPeriod, EBT, RequestID, @ToBranch, CompID FROM Products x
    WHERE x.CompID = @CompID AND x.BranchID = @FromBranch AND NOT EXISTS (SELECT 1 FROM Products y WHERE y.P_ID = x.P_ID AND y.CompID = @CompID AND y.BranchID = @ToBranch);
    INSERT INTO Customers (Cust_ID, Cust_Name, Cust_Phone, Cust_Address, Cust_Grp_No, Cust_Status_No, Discount, PriceType, TaxType, Register_Date, CompID, BranchID)
    SELECT Cust_ID, Cust_Name, Cust_Phone, Cust_Address, Cust_Grp_No, Cust_Status_No, Discount, PriceType, TaxType, Register_Date, CompID, @ToBranch FROM Customers x
    WHERE x.CompID = @CompID AND x.BranchID = @FromBranch AND NOT EXISTS (SELECT 1 FROM Customers y WHERE y.Cust_ID = x.Cust_ID AND y.CompID = @CompID AND y.BranchID = @ToBranch);
    INSERT INTO Users (Users_ID, User_Login_Name, User_Full_Name, User_Pw, User_Group_No, User_Status, Language_ID, Phone_No, CompID, BranchID)
    SELECT TOP 2 Users_ID, User_Login_Name, User_Full_Name, User_Pw, User_Group_No, User_Status, Language_ID, Phone_No, CompID, @ToBranch FROM Users x
    WHERE x.CompID = @CompID AND x.BranchID = @FromBranch AND NOT EXISTS (SELECT 1 FROM Users y WHERE y.Users_ID = x.Users_ID AND y.CompID = @CompID AND y.BranchID = @ToBranch)
    ORDER BY x.Users_ID;
    INSERT INTO UserPremissions (User_ID, CompID, BranchID, AllowOpenCash, AllowPremissionsEdit, AllowPremissionDelete, AllowPremissionAdd, OperSalesReport, GetBackup)
    SELECT u.Users_ID, u.CompID, @ToBranch, 1, 1, 1, 1, 1, 1 FROM Users u
    WHERE u.CompID = @CompID AND u.BranchID = @ToBranch AND NOT EXISTS (SELECT 1 FROM UserPremissions p WHERE p.User_ID = u.Users_ID AND p.CompID = @CompID AND p.BranchID = @ToBranch);
    SELECT 1 AS Success, N'Copied' AS Msg;
END
GO
CREATE PROCEDURE [dbo].[CopyBranch_Accounting_Safe] @CompanyID int = NULL, @FromBranch int = NULL, @ToBranch int = NULL
AS
BEGIN
    IF @FromBranch = @ToBranch
    BEGIN
        SELECT N'The target branch is the source' AS Msg;
        RETURN;
    END
    INSERT INTO Acc_AccountDetail (AccountDetailID, AccountDetailNameAr, AccountDetailNameEn, AccountChartID, AccountTypeID, CurrencyID, CompanyID, BranchID)
    SELECT AccountDetailID, AccountDetailNameAr, AccountDetailNameEn, AccountChartID, AccountTypeID, CurrencyID, CompanyID, @ToBranch FROM Acc_AccountDetail x
    WHERE x.CompanyID = @CompanyID AND x.BranchID = @FromBranch
      AND NOT EXISTS (SELECT 1 FROM Acc_AccountDetail y WHERE y.AccountDetailID = x.AccountDetailID AND y.CompanyID = @CompanyID AND y.BranchID = @ToBranch);
    INSERT INTO Acc_Gen_SettingAccount (ID, accountNo, TypeAccount, CompanyID, BranchID)
    SELECT ID, accountNo, TypeAccount, CompanyID, @ToBranch FROM Acc_Gen_SettingAccount x
    WHERE x.CompanyID = @CompanyID AND x.BranchID = @FromBranch
      AND NOT EXISTS (SELECT 1 FROM Acc_Gen_SettingAccount y WHERE y.TypeAccount = x.TypeAccount AND y.CompanyID = @CompanyID AND y.BranchID = @ToBranch);
    INSERT INTO Acc_Gen_SettingVoucher (ID, VoucherNo, TypeVoucher, CompanyID, BranchID)
    SELECT ID, VoucherNo, TypeVoucher, CompanyID, @ToBranch FROM Acc_Gen_SettingVoucher x
    WHERE x.CompanyID = @CompanyID AND x.BranchID = @FromBranch
      AND NOT EXISTS (SELECT 1 FROM Acc_Gen_SettingVoucher y WHERE y.TypeVoucher = x.TypeVoucher AND y.CompanyID = @CompanyID AND y.BranchID = @ToBranch);
    SELECT N'Copied' AS Msg;
END
GO
CREATE PROCEDURE [dbo].[CopyBranch_AllMastersAndAccounts] @CompanyID int = NULL, @FromBranch int = NULL, @ToBranch int = NULL
AS
BEGIN
    EXEC CopyBranch_AllMastersAnd2Users_Safe @CompanyID, @FromBranch, @ToBranch;
    EXEC CopyBranch_Accounting_Safe @CompanyID, @FromBranch, @ToBranch;
END
GO
-- Removes a branch's master data, but only when the branch has no sales yet.
CREATE PROCEDURE [dbo].[DeleteBranchData_Safe] @CompID int = NULL, @BranchID int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM MasterInvoice WHERE Branch_No = @BranchID AND Company_No = @CompID)
        RETURN 0;
    DELETE FROM Products WHERE CompID = @CompID AND BranchID = @BranchID;
    DELETE FROM SubCategories WHERE CompID = @CompID AND BranchID = @BranchID;
    DELETE FROM MainCategories WHERE CompID = @CompID AND BranchID = @BranchID;
    DELETE FROM Customers WHERE CompID = @CompID AND BranchID = @BranchID;
    DELETE FROM UserPremissions WHERE CompID = @CompID AND BranchID = @BranchID;
    DELETE FROM Users WHERE CompID = @CompID AND BranchID = @BranchID;
    RETURN 1;
END
GO
-- Moves the general manager's user to another branch unless that branch already has the id.
CREATE PROCEDURE [dbo].[MoveGM_Branch_UpdateOnly_Safe] @CompID int = NULL, @GMUserID int = NULL, @ToBranch int = NULL
AS
BEGIN
    IF EXISTS (SELECT 1 FROM Users WHERE Users_ID = @GMUserID AND CompID = @CompID AND BranchID = @ToBranch)
        RETURN 0;
    UPDATE UserPremissions SET BranchID = @ToBranch WHERE User_ID = @GMUserID AND CompID = @CompID;
    UPDATE Users SET BranchID = @ToBranch WHERE Users_ID = @GMUserID AND CompID = @CompID;
    RETURN 1;
END
GO
-- Head-office procedures (run on the server database of CSS.txt; RestDataAcces, PointOfSalesData).
CREATE PROCEDURE [dbo].[Add_Cust_Info]
    @Outlet_ID nvarchar(255) = NULL, @branch_id nvarchar(255) = NULL, @trans_date datetime = NULL, @receipt_number int = NULL,
    @Tax_Date datetime = NULL, @Start_WorkDate datetime = NULL, @ExpirationMaintenanceDate datetime = NULL, @Comp_Address nvarchar(255) = NULL,
    @Comp_Phone nvarchar(255) = NULL, @Comp_Email nvarchar(255) = NULL, @Comp_UnderTax bit = NULL, @StartDateCode nvarchar(255) = NULL,
    @LastWorktDateCode nvarchar(255) = NULL, @ActivationCode nvarchar(255) = NULL, @RemittanceCode nvarchar(255) = NULL, @cnt int = NULL,
    @Comp_AName nvarchar(255) = NULL, @Comp_EName nvarchar(255) = NULL, @Tax_Number nvarchar(255) = NULL, @ClientVersion nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM CustomerInfo WHERE Outlet_ID = @Outlet_ID AND branch_id = @branch_id)
        INSERT INTO CustomerInfo (ID, Outlet_ID, branch_id) SELECT ISNULL(MAX(ID), 0) + 1, @Outlet_ID, @branch_id FROM CustomerInfo;
    UPDATE CustomerInfo SET trans_date = @trans_date, receipt_number = @receipt_number, Tax_Date = @Tax_Date, Start_WorkDate = @Start_WorkDate,
        ExpirationMaintenanceDate = @ExpirationMaintenanceDate, Comp_Address = @Comp_Address, Comp_Phone = @Comp_Phone, Comp_Email = @Comp_Email,
        Comp_UnderTax = @Comp_UnderTax, StartDateCode = @StartDateCode, LastWorktDateCode = @LastWorktDateCode, ActivationCode = @ActivationCode,
        RemittanceCode = @RemittanceCode, cnt = @cnt, Comp_AName = @Comp_AName, Comp_EName = @Comp_EName, Tax_Number = @Tax_Number, ClientVersion = @ClientVersion
    WHERE Outlet_ID = @Outlet_ID AND branch_id = @branch_id;
END
GO
CREATE PROCEDURE [dbo].[Add_Point_Info]
    @Outlet_ID nvarchar(255) = NULL, @branch_id nvarchar(255) = NULL, @Point_ID nvarchar(255) = NULL, @Point_AName nvarchar(255) = NULL,
    @Point_EName nvarchar(255) = NULL, @BranchNo int = NULL, @ComputerName nvarchar(255) = NULL, @InstanceName nvarchar(255) = NULL,
    @DataBaseName nvarchar(255) = NULL, @Password nvarchar(255) = NULL, @AnyDesk_Address nvarchar(255) = NULL, @TeamViewer_Address nvarchar(255) = NULL,
    @Other_Address nvarchar(255) = NULL, @Type int = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM Points_Informations WHERE Outlet_ID = @Outlet_ID AND branch_id = @branch_id AND Point_ID = @Point_ID)
        INSERT INTO Points_Informations (Outlet_ID, branch_id, Point_ID) VALUES (@Outlet_ID, @branch_id, @Point_ID);
    UPDATE Points_Informations SET Point_AName = @Point_AName, Point_EName = @Point_EName, BranchNo = @BranchNo, ComputerName = @ComputerName,
        InstanceName = @InstanceName, DataBaseName = @DataBaseName, Password = @Password, AnyDesk_Address = @AnyDesk_Address,
        TeamViewer_Address = @TeamViewer_Address, Other_Address = @Other_Address
    WHERE Outlet_ID = @Outlet_ID AND branch_id = @branch_id AND Point_ID = @Point_ID;
END
GO
-- @Opr 1 adds, 2 changes, 3 deletes (Frm_AddCustService, Frm_MaintenaceCost2).
CREATE PROCEDURE [dbo].[Add_Update_CustomerService]
    @Outlet_ID nvarchar(255) = NULL, @branch_id nvarchar(255) = NULL, @ServiceDate datetime = NULL, @Notes nvarchar(max) = NULL, @Opr int = NULL,
    @Id int = NULL, @WithMaintance bit = NULL, @Duration decimal(18,3) = NULL, @MaintanceState bigint = NULL, @MaintanceCost decimal(18,3) = NULL,
    @AnnulMaintence decimal(18,3) = NULL, @MaintStartDate datetime = NULL, @MaitanceEndDate datetime = NULL
AS
BEGIN
    IF @Opr = 1
        INSERT INTO CustomerService (Id, OutLetId, BranchId, ServiceDate, Notes, WithMaintance, Duration, MaintanceState, MaintanceCost, AnnulMaintence, MaintStartDate, MaitanceEndDate)
        SELECT ISNULL(MAX(Id), 0) + 1, @Outlet_ID, @branch_id, @ServiceDate, @Notes, @WithMaintance, @Duration, @MaintanceState, @MaintanceCost, @AnnulMaintence, @MaintStartDate, @MaitanceEndDate
        FROM CustomerService;
    ELSE IF @Opr = 2
        UPDATE CustomerService SET ServiceDate = @ServiceDate, Notes = @Notes, WithMaintance = @WithMaintance, Duration = @Duration, MaintanceState = @MaintanceState,
            MaintanceCost = @MaintanceCost, AnnulMaintence = @AnnulMaintence, MaintStartDate = @MaintStartDate, MaitanceEndDate = @MaitanceEndDate
        WHERE Id = @Id AND OutLetId = @Outlet_ID AND BranchId = @branch_id;
    ELSE IF @Opr = 3
        DELETE FROM CustomerService WHERE Id = @Id AND OutLetId = @Outlet_ID AND BranchId = @branch_id;
END
GO
CREATE PROCEDURE [dbo].[Add_Update_CustomerCost]
    @Opr int = NULL, @Outlet_ID nvarchar(255) = NULL, @branch_id nvarchar(255) = NULL, @RecievedAmount decimal(18,3) = NULL,
    @DateRecievedAmount datetime = NULL, @Notes nvarchar(max) = NULL, @ID int = NULL
AS
BEGIN
    IF @Opr = 1
        INSERT INTO MaintenceCost (ID, OutLetId, BranchId, RecievedAmount, DateRecievedAmount, Notes)
        SELECT ISNULL(MAX(ID), 0) + 1, @Outlet_ID, @branch_id, @RecievedAmount, @DateRecievedAmount, @Notes FROM MaintenceCost;
    ELSE IF @Opr = 2
        UPDATE MaintenceCost SET RecievedAmount = @RecievedAmount, DateRecievedAmount = @DateRecievedAmount, Notes = @Notes
        WHERE ID = @ID AND OutLetId = @Outlet_ID AND BranchId = @branch_id;
    ELSE IF @Opr = 3
        DELETE FROM MaintenceCost WHERE ID = @ID AND OutLetId = @Outlet_ID AND BranchId = @branch_id;
END
GO

-- Head office: sales received from every outlet (SalesReportMakerDataAcces.DT_TransSale_Server)
-- and per day for one outlet.
CREATE PROCEDURE [dbo].[SalesAccounting]
AS
BEGIN
    SELECT Outlet_ID, branch_id, COUNT(DISTINCT receipt_number) AS InvoiceCount, SUM(quantity) AS Qty, SUM(Total_Amount) AS Total_Amount,
           SUM(Tax) AS Tax, MAX(trans_date) AS LastTransDate
    FROM Test_SalesView
    GROUP BY Outlet_ID, branch_id
    ORDER BY Outlet_ID, branch_id;
END
GO
CREATE PROCEDURE [dbo].[SalesAccountingDetails] @OutLetID nvarchar(255) = NULL
AS
BEGIN
    SELECT Outlet_ID, branch_id, trans_date, COUNT(DISTINCT receipt_number) AS InvoiceCount, SUM(quantity) AS Qty,
           SUM(Total_Amount) AS Total_Amount, SUM(Tax) AS Tax
    FROM Test_SalesView
    WHERE Outlet_ID = @OutLetID
    GROUP BY Outlet_ID, branch_id, trans_date
    ORDER BY trans_date;
END
GO
-- Head office: receipt numbers of an outlet missing from the lines it has sent.
CREATE PROCEDURE [dbo].[SP_ReSequenceInvoiceNotTrans] @OutletID nvarchar(255) = NULL
AS
BEGIN
    DECLARE @Missing TABLE (Inv_No int);
    DECLARE @No int, @Last int;
    SELECT @No = MIN(receipt_number), @Last = MAX(receipt_number) FROM Test_SalesView WHERE Outlet_ID = @OutletID;
    WHILE @No IS NOT NULL AND @No <= @Last
    BEGIN
        IF NOT EXISTS (SELECT 1 FROM Test_SalesView WHERE Outlet_ID = @OutletID AND receipt_number = @No)
            INSERT INTO @Missing (Inv_No) VALUES (@No);
        SET @No = @No + 1;
    END
    SELECT Inv_No FROM @Missing ORDER BY Inv_No;
END
GO
-- Head office: the sales lines an outlet sends (RestDataAcces.AddNew_Test_SalesView passes
-- Test_Sales_View's rows as a table-valued parameter).
CREATE TYPE [dbo].[TransFromMassTable] AS TABLE (
    [id] bigint NULL, [Outlet_ID] nvarchar(255) NULL, [branch_id] nvarchar(255) NULL, [trans_date] nvarchar(10) NULL,
    [trans_time] nvarchar(8) NULL, [receipt_number] int NULL, [item_code] nvarchar(50) NULL, [Barcode] nvarchar(50) NULL,
    [item_description] nvarchar(255) NULL, [quantity] float NULL, [unit_price] float NULL, [Total_Amount] float NULL, [Tax] float NULL,
    [beneficiary_id] nvarchar(50) NULL, [payment_method] nvarchar(50) NULL, [Packaging] nvarchar(255) NULL, [Discount] float NULL
)
GO
CREATE PROCEDURE [dbo].[SP_TransFromMass] @Outlet_ID nvarchar(255) = NULL, @branch_id nvarchar(255) = NULL, @Table [dbo].[TransFromMassTable] READONLY
AS
BEGIN
    INSERT INTO Test_SalesView (id, Outlet_ID, branch_id, trans_date, trans_time, receipt_number, item_code, Barcode, item_description,
        quantity, unit_price, Total_Amount, Tax, beneficiary_id, payment_method, Packaging, Discount)
    SELECT t.id, @Outlet_ID, @branch_id, t.trans_date, t.trans_time, t.receipt_number, t.item_code, t.Barcode, t.item_description,
        t.quantity, t.unit_price, t.Total_Amount, t.Tax, t.beneficiary_id, t.payment_method, t.Packaging, t.Discount
    FROM @Table t
    WHERE NOT EXISTS (SELECT 1 FROM Test_SalesView v WHERE v.Outlet_ID = @Outlet_ID AND v.branch_id = @branch_id AND v.id = t.id);
END
GO
-- The notes and coins of the cash count (CurrencyData.CurrencyCategory): one row per ticked
-- denomination, with its value in the currency's main unit.
CREATE PROCEDURE [dbo].[sp_CurrenceyCategory]
    @_100d bit = 0, @_50Dolar bit = 0, @_20Dolar bit = 0, @_10Dolar bit = 0, @_5Dolar bit = 0, @_1Dolar bit = 0,
    @_50c bit = 0, @_25c bit = 0, @_10c bit = 0, @_5c bit = 0, @_1c bit = 0, @Type int = 0, @CurrencyID int = 0
AS
BEGIN
    DECLARE @Rows TABLE (Category nvarchar(20), CategoryValue float, Qty int, Total float, CurrencyID int);
    IF @_100d = 1 INSERT INTO @Rows VALUES (N'100', 100, 0, 0, @CurrencyID);
    IF @_50Dolar = 1 INSERT INTO @Rows VALUES (N'50', 50, 0, 0, @CurrencyID);
    IF @_20Dolar = 1 INSERT INTO @Rows VALUES (N'20', 20, 0, 0, @CurrencyID);
    IF @_10Dolar = 1 INSERT INTO @Rows VALUES (N'10', 10, 0, 0, @CurrencyID);
    IF @_5Dolar = 1 INSERT INTO @Rows VALUES (N'5', 5, 0, 0, @CurrencyID);
    IF @_1Dolar = 1 INSERT INTO @Rows VALUES (N'1', 1, 0, 0, @CurrencyID);
    IF @_50c = 1 INSERT INTO @Rows VALUES (N'0.50', 0.5, 0, 0, @CurrencyID);
    IF @_25c = 1 INSERT INTO @Rows VALUES (N'0.25', 0.25, 0, 0, @CurrencyID);
    IF @_10c = 1 INSERT INTO @Rows VALUES (N'0.10', 0.1, 0, 0, @CurrencyID);
    IF @_5c = 1 INSERT INTO @Rows VALUES (N'0.05', 0.05, 0, 0, @CurrencyID);
    IF @_1c = 1 INSERT INTO @Rows VALUES (N'0.01', 0.01, 0, 0, @CurrencyID);
    SELECT Category, CategoryValue, Qty, Total, CurrencyID FROM @Rows ORDER BY CategoryValue DESC;
END
GO
-- Sales per item and per tax rate when the report is not grouped by average
-- (SalesReportMakerDataAcces.GroupSalesSummaryAndTotals: the other branch of ChkGroupSales).
CREATE PROCEDURE [dbo].[SP_Select_TotalSales]
    @StartDate datetime = NULL, @EndDate datetime = NULL, @BranchNo int = -1, @Tax_Per float = -1, @SubCate int = -1
AS
BEGIN
    SELECT s.Item_Barcode, MAX(s.Ptoducts_Desc) AS Ptoducts_Desc, SUM(s.Qty) AS Qty,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0))) AS Total,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) / (1 + ISNULL(s.Tax_Per, 0))) AS TotalWithoutTax
    FROM MasterInvoice m INNER JOIN SlaveInv s ON s.Inv_No = m.Invoice_No AND s.POSNo = m.point_No AND s.BranchNo = m.Branch_No
    WHERE m.Sell_Time BETWEEN @StartDate AND @EndDate AND (ISNULL(@BranchNo, -1) = -1 OR m.Branch_No = @BranchNo)
      AND (ISNULL(@Tax_Per, -1) = -1 OR s.Tax_Per = @Tax_Per) AND (ISNULL(@SubCate, -1) = -1 OR s.Sub_Cat_ID = @SubCate)
    GROUP BY s.Item_Barcode
    ORDER BY s.Item_Barcode;
END
GO
CREATE PROCEDURE [dbo].[SP_Select_TotalSalesSummary]
    @StartDate datetime = NULL, @EndDate datetime = NULL, @BranchNo int = -1, @Tax_Per float = -1, @SubCate int = -1
AS
BEGIN
    SELECT ISNULL(s.Tax_Per, 0) AS Tax_Per, SUM(s.Qty) AS Qty,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0))) AS Total,
           SUM(s.Qty * s.Sell_Price * (1 - ISNULL(s.Discount_Per, 0)) / (1 + ISNULL(s.Tax_Per, 0))) AS TotalWithoutTax
    FROM MasterInvoice m INNER JOIN SlaveInv s ON s.Inv_No = m.Invoice_No AND s.POSNo = m.point_No AND s.BranchNo = m.Branch_No
    WHERE m.Sell_Time BETWEEN @StartDate AND @EndDate AND (ISNULL(@BranchNo, -1) = -1 OR m.Branch_No = @BranchNo)
      AND (ISNULL(@Tax_Per, -1) = -1 OR s.Tax_Per = @Tax_Per) AND (ISNULL(@SubCate, -1) = -1 OR s.Sub_Cat_ID = @SubCate)
    GROUP BY ISNULL(s.Tax_Per, 0)
    ORDER BY ISNULL(s.Tax_Per, 0);
END
GO
-- Supplier prices of an item over every store (ProductData.GetSuppliersCompare when the store
-- given is not one of the branch's stores).
CREATE PROCEDURE [dbo].[SP_GetSuppliersCompare2]
    @ItemNo nvarchar(50) = NULL, @FromDate datetime = NULL, @ToDate datetime = NULL, @StoreNo int = NULL, @WithTax int = 0, @BranchID int = NULL, @CompID int = NULL
AS
BEGIN
    EXEC SP_GetSuppliersCompare @ItemNo, @FromDate, @ToDate, 0, @WithTax, @BranchID, @CompID;
END
GO
-- Flavours of one product layer (Flavors.PublicFlavors_Delete passes the where text).
CREATE PROCEDURE [dbo].[sp_PublicFlavors_Delete] @MyWhere nvarchar(max) = NULL
AS
BEGIN
    DECLARE @Sql nvarchar(max);
    SET @Sql = N'DELETE FROM Flavors ' + ISNULL(@MyWhere, N'');
    EXEC (@Sql);
END
GO

-- Tables and columns that 006's Hold_Table_DataAcces, SecurityData, CustomerData.TreeAndPointCards and
-- ProductData.ScaleTableAndAlternatives read and write (held orders, purchase holds, table settings, licence history,
-- customer tree, excluded items).
ALTER TABLE [dbo].[Hold_Table] ADD [VisitorNo] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[Hold_Table] ADD [CompletedInScreen] bit NULL DEFAULT 0;
GO
CREATE TABLE [dbo].[HoldTableInfo] (
    [TableNo] int NULL DEFAULT 0,
    [TableName] nvarchar(255) NULL,
    [ChairNo] int NULL DEFAULT 0,
    [ImagePath] nvarchar(255) NULL
);
GO
CREATE TABLE [dbo].[PurchaseHoldTable] (
    [Hold_Number] int NULL DEFAULT 0,
    [Hold_Status] int NULL DEFAULT 0,
    [HoldTime] datetime NULL,
    [BranchNo] int NULL DEFAULT 0,
    [MasterTransNo] int NULL DEFAULT 0,
    [MasterTax] float NULL DEFAULT 0,
    [MasterwithTax] bit NULL DEFAULT 0,
    [MasterSuplierNo] int NULL DEFAULT 0,
    [MasterStoreNo] int NULL DEFAULT 0,
    [MasterInvoiceNo] nvarchar(255) NULL,
    [MasterPay] int NULL DEFAULT 0,
    [MasterDate] datetime NULL,
    [MasterTransType] int NULL DEFAULT 0,
    [MasterBranchNo] int NULL DEFAULT 0,
    [MasterNote] nvarchar(max) NULL,
    [MasterDayCount] int NULL DEFAULT 0
);
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [Table_No] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [SalePrice] float NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [ItemName] nvarchar(255) NULL;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [G_ID] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [Unit_No] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [Qty] float NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [Services] float NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [P_Cost] float NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [Discount] float NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [Tax] float NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [isTax] bit NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [Price_Type] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [P_ID] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [NumberOfPrint] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [OldHoldNumber] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [QtyInHold] float NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [IndexRow] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [isFamilyCombo] bit NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [ExpairyDate] datetime NULL;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [Bouns] float NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[PurchaseSlaveTable] ADD [IsReplP1P2] bit NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[AuthorityToUseTheProgram] ADD [HDNo] nvarchar(255) NULL;
GO
CREATE TABLE [dbo].[RemittanceCodeHistory] (
    [RemittanceCode] nvarchar(255) NULL,
    [Point_Number] int NULL DEFAULT 0,
    [UsedDate] datetime NULL
);
GO
ALTER TABLE [dbo].[Customers_Tree] ADD [ID] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[Customers_Tree] ADD [Sub_ID] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[Customers_Tree] ADD [Level_ID] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[Customers_Tree] ADD [Main_ID] int NULL DEFAULT 0;
GO
ALTER TABLE [dbo].[Customers_Tree] ADD [Tree_ID] int NULL DEFAULT 0;
GO
CREATE TABLE [dbo].[ProdactAnti] (
    [P_Barcode] nvarchar(50) NULL,
    [BarcodAnti] nvarchar(50) NULL
);
GO
