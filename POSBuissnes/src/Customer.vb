' Wraps the customer data-access layer for the point-of-sale business tier. A Customer instance
' carries a full customer record that its constructor fills, and SaveCustomer or
' AddNewCustomer_LinkedServer hands that record to CustomerData in a single positional call.
' Nearly every other member is a shared pass-through that forwards its arguments to a CustomerData
' method of the same or a similar name and returns the result unchanged; these cover lookups,
' payments, the customer tree, points cards and call-center phone numbers. Most calls take a
' company and branch pair as arguments, but some read PrintCrystalReport.r_CompID and r_BranchID
' instead, so those shared values must be set before such calls. No member here validates input or
' catches exceptions, so errors from CustomerData reach the caller directly.
Imports POSDataAccess

''' <summary>
''' Private fields are assigned only in the parameterised constructor. After that, only the
''' auto-properties (StartDate through _ZIP_ID) and the ApiVendorId and BranchIDCallCenter setters
''' can change what SaveCustomer and AddNewCustomer_LinkedServer send, so changing any other value
''' means building a new instance.
''' </summary>
Public Class Customer
    Private _CustID As Integer
    ''' <summary>
    ''' These six are auto-implemented, so VB creates hidden backing fields named _StartDate,
    ''' _EndDate, _CustPhone2, _CityID, _RegionID and _BranchID. The save methods read those backing
    ''' fields directly, which yields the same value as the property.
    ''' </summary>
    Public Property StartDate As Date
    Public Property EndDate As Date
    Public Property CustPhone2 As String
    Public Property CityID As Integer
    Public Property RegionID As Integer
    Public Property BranchID As Integer
    ''' <summary>
    ''' _ZIP_ID is itself an auto-property rather than a field, which is why the constructor and
    ''' both save methods address it as Me._ZIP_ID. Renaming it means touching all three places.
    ''' </summary>
    Public Property _ZIP_ID As Integer


    Private _CustGrpNo As Integer
    Private _CustSSN As String

    Private _CustName As String
    Private _CustAddress As String


    Private _CustPhone As String
    Private _CustFax As String

    Private _CustEMail As String

    Private _Notes As String

    Private _ContactPerson As String
    Private _ContactSSN As String
    Private _ContactMobile As String
    Private _ContactEmail As String

    Private _CustMax As Double
    Private _CustStatusNo As Integer

    Private _Discount As Double
    Private _CustPayType As Integer

    Private _NeedStamp As Boolean
    Private _TaxType As Integer

    Private _PriceType As Integer

    Private _PointsCard As String
    ''' <summary>
    ''' _ClientID, _RegisterDate, _ExpirationCard, _CVV2 and _country have no public property. They
    ''' are written only by the constructor and read only by the save methods.
    ''' </summary>
    Private _ClientID As Integer
    Private _RegisterDate As Date
    Private _ExpirationCard As String
    Private _CVV2 As String
    Private _country As Integer

    ''' <summary>
    ''' The IsEBT flag defaults to False when the caller omits it, and the integer computed by
    ''' CustomerData.GetMaxCustID is returned as is.
    ''' </summary>
    Public Shared Function GetMaxCustID(CompID As Integer, BranchID As Integer, Optional IsEBT As Boolean = False) As Integer
        Return CustomerData.GetMaxCustID(CompID, BranchID, IsEBT)
    End Function

    ''' <summary>
    ''' CustID comes only from the constructor's ID argument, so an instance built with the
    ''' parameterless constructor reports 0.
    ''' </summary>
    Public ReadOnly Property CustID() As Integer
        Get
            Return _CustID
        End Get
    End Property
    ''' <summary>
    ''' _IpAdress and _DbName are initialised to empty strings, so an instance from the
    ''' parameterless constructor returns empty strings rather than Nothing for these two
    ''' properties. The full constructor overwrites both with its optional arguments.
    ''' </summary>
    Private _IpAdress As String = ""
    Private _DbName As String = ""
    Public ReadOnly Property DbName() As String
        Get
            Return _DbName
        End Get
    End Property
    Public ReadOnly Property IpAdress() As String
        Get
            Return _IpAdress
        End Get
    End Property

    Public ReadOnly Property CustGrpNo() As Integer
        Get
            Return _CustGrpNo
        End Get
    End Property
    Public ReadOnly Property PointsCard() As String
        Get
            Return _PointsCard
        End Get
    End Property

    Public ReadOnly Property CustSSN() As String
        Get
            Return _CustSSN
        End Get
    End Property

    Public ReadOnly Property CustName() As String
        Get
            Return _CustName
        End Get
    End Property

    Public ReadOnly Property CustAddress() As String
        Get
            Return _CustAddress
        End Get
    End Property

    Public ReadOnly Property CustPhone() As String
        Get
            Return _CustPhone
        End Get
    End Property

    Public ReadOnly Property CustFax() As String
        Get
            Return _CustFax
        End Get
    End Property

    Public ReadOnly Property CustEMail() As String
        Get
            Return _CustEMail
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _Notes
        End Get
    End Property

    Public ReadOnly Property ContactPerson() As String
        Get
            Return _ContactPerson
        End Get
    End Property

    Public ReadOnly Property ContactSSN() As String
        Get
            Return _ContactSSN
        End Get
    End Property

    Public ReadOnly Property ContactMobile() As String
        Get
            Return _ContactMobile
        End Get
    End Property

    Public ReadOnly Property ContactEmail() As String
        Get
            Return _ContactEmail
        End Get
    End Property

    Public ReadOnly Property CustMax() As Double
        Get
            Return _CustMax
        End Get
    End Property

    Public ReadOnly Property CustStatusNo() As Integer
        Get
            Return _CustStatusNo
        End Get
    End Property

    Public ReadOnly Property Discount() As Double
        Get
            Return _Discount
        End Get
    End Property

    Public ReadOnly Property CustPayType() As Integer
        Get
            Return _CustPayType
        End Get
    End Property

    Public ReadOnly Property NeedStamp() As Boolean
        Get
            Return _NeedStamp
        End Get
    End Property

    Public ReadOnly Property TaxType() As Integer
        Get
            Return _TaxType
        End Get
    End Property

    Public ReadOnly Property PriceType() As Integer
        Get
            Return _PriceType
        End Get
    End Property
    ''' <summary>
    ''' _CopmId is held as Int32 even though the constructor receives it as a String. It has no
    ''' property and is read by SaveCustomer and AddNewCustomer_LinkedServer.
    ''' </summary>
    Private _CopmId As Int32
    ''' <summary>
    ''' _PWD has no property and is passed on by SaveCustomer as its last argument.
    ''' </summary>
    Private _PWD As String
    ''' <summary>
    ''' Leaves every field at its type default (0, False, Nothing or the default Date), except
    ''' _IpAdress and _DbName. SaveCustomer on such an instance sends those defaults to the data
    ''' layer.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Takes 29 required values in a fixed positional order, followed by 10 optional ones. Address
    ''' comes before Phone here, whereas SaveCustomer and ModifyCustomer pass phone and fax before
    ''' address, so callers must follow this constructor's own order.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal GrpNo As Integer, ByVal CustSSN As String, ByVal Name As String, ByVal Address As String, ByVal Phone As String, _
    ByVal Fax As String, ByVal CustEMail As String, ByVal Notes As String, ByVal Person As String, ByVal ContactSSN As String, ByVal ContactMobile As String, _
    ByVal ContactEmail As String, ByVal CustMax As Double, ByVal StatusNo As Integer, ByVal Discount As Double, ByVal PayType As Integer, _
    ByVal NeedStmp As Boolean, ByVal Tax As Integer, ByVal price As Integer, ByVal ClientID As Integer, ByVal RegisterDate As Date, ByVal PointsCard As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal CustPhone2 As String, ByVal CityID As Integer, ByVal RegionID As Integer, ByVal BranchID As Integer, Optional ExpirationCard As String = "", Optional CVV2 As String = "", Optional country As Integer = 0, Optional ZIP_ID As Integer = 0, Optional ByVal ApiVendorId As Integer = 0, Optional ByVal BranchIDCallCenter As Integer = 0, Optional IpAddress As String = "", Optional ByVal DBname As String = "", Optional ByVal CopmId As String = "0", Optional ByVal PWD As String = "")
        ' Arguments are copied into fields with no checks. Empty names, negative discounts or any
        ' other raw values reach CustomerData exactly as given.
        _CustID = ID
        _CustGrpNo = GrpNo
        ' The parameter CustSSN shadows the CustSSN property inside this constructor, so the field
        ' has to be written through _CustSSN. The same applies to Notes, ContactSSN,
        ' ContactMobile, ContactEmail, CustMax, Discount and PointsCard.
        _CustSSN = CustSSN
        _CustName = Name
        _CustAddress = Address
        _CustPhone = Phone
        _CustFax = Fax
        _CustEMail = CustEMail
        _Notes = Notes
        _ContactPerson = Person
        _ContactSSN = ContactSSN
        _ContactMobile = ContactMobile
        _ContactEmail = ContactEmail
        _CustMax = CustMax
        _CustStatusNo = StatusNo
        _Discount = Discount
        _CustPayType = PayType
        _NeedStamp = NeedStmp
        _TaxType = Tax
        _PriceType = price
        _ClientID = ClientID
        _RegisterDate = RegisterDate
        _PointsCard = PointsCard
        ' Me. is required because these parameters share the property names. Without it, StartDate
        ' = StartDate would assign the parameter to itself and leave the property at its default.
        Me.StartDate = StartDate
        Me.EndDate = EndDate
        Me.CustPhone2 = CustPhone2
        Me.CityID = CityID
        Me.RegionID = RegionID
        Me.BranchID = BranchID
        ' The optional card and location values default to empty strings and 0, so a caller that
        ' omits them stores those defaults rather than Nothing.
        _ExpirationCard = ExpirationCard
        _CVV2 = CVV2
        _country = country
        ' ZIP_ID without the underscore is the parameter; Me._ZIP_ID is the auto-property it
        ' fills.
        Me._ZIP_ID = ZIP_ID
        ' The ApiVendorId and BranchIDCallCenter parameters also share names with properties, so
        ' the backing fields are assigned directly to avoid self-assignment.
        _ApiVendorId = ApiVendorId
        _BranchIDCallCenter = BranchIDCallCenter
        _IpAdress = IpAddress
        _DbName = DBname
        ' CopmId arrives as a String (default "0") and is implicitly converted to Int32 here. For
        ' example, "12" stores 12, while a non-numeric string raises InvalidCastException while
        ' the instance is being constructed.
        _CopmId = CopmId
        _PWD = PWD
    End Sub
    Private _ApiVendorId As Integer
    ''' <summary>
    ''' Writable after construction. SaveCustomer and AddNewCustomer_LinkedServer both send the
    ''' current value, so a change made after New is still saved.
    ''' </summary>
    Public Property ApiVendorId() As Integer
        Get
            Return _ApiVendorId
        End Get
        Set(ByVal Value As Integer)
            _ApiVendorId = Value
        End Set
    End Property
    Private _BranchIDCallCenter As Integer
    ''' <summary>
    ''' Writable after construction and sent by both save methods just after ApiVendorId.
    ''' AddNewCustomer_LinkedServer places _IpAdress and _DbName immediately after it.
    ''' </summary>
    Public Property BranchIDCallCenter() As Integer
        Get
            Return _BranchIDCallCenter
        End Get
        Set(ByVal Value As Integer)
            _BranchIDCallCenter = Value
        End Set
    End Property
    ''' <summary>
    ''' Sends the instance's current state to CustomerData.AddCustomer and returns its Integer
    ''' result unchanged. The call is purely positional with phone and fax before address, and many
    ''' neighbours are String, so a reorder on either side would silently swap values rather than
    ''' fail to compile.
    ''' </summary>
    Public Function SaveCustomer() As Integer
        Return CustomerData.AddCustomer(_CustID,
                                          _CustGrpNo,
                                          _CustSSN,
                                          _CustName,
                                          _CustPhone,
                                          _CustFax,
                                          _CustAddress,
                                          _CustEMail,
                                          _Notes,
                                          _ContactPerson,
                                          _ContactSSN,
                                          _ContactMobile,
                                          _ContactEmail,
                                          _CustMax,
                                          _CustStatusNo,
                                          _Discount,
                                          _CustPayType,
                                          _NeedStamp,
                                          _TaxType,
                                          _PriceType,
                                          _ClientID,
                                          _RegisterDate,
                                          _PointsCard,
                                          _StartDate,
                                          _EndDate,
                                          _CustPhone2,
                                          _CityID,
                                          _RegionID,
                                          _BranchID,
                                          _ExpirationCard, _CVV2, _country, Me._ZIP_ID, _ApiVendorId, _BranchIDCallCenter, _CopmId, _PWD)
    End Function

    ''' <summary>
    ''' Shared counterpart of SaveCustomer for existing records. It takes every value as an argument
    ''' instead of reading an instance, so a customer can be updated without constructing one, and
    ''' forwards the values in the same order to CustomerData.UpdateCustomer. Unlike the constructor
    ''' it has no ApiVendorId, IpAddress or DBname parameter, and Comp_ID is an Integer rather than
    ''' a String.
    ''' </summary>
    Public Shared Function ModifyCustomer(ByVal custID As Integer,
                                          ByVal custGrpNo As Integer,
                                          ByVal custSSN As String,
                                          ByVal custName As String,
                                          ByVal custPhone As String,
                                          ByVal custFax As String,
                                          ByVal custAddress As String,
                                          ByVal custEMail As String,
                                          ByVal notes As String,
                                          ByVal contactPerson As String,
                                          ByVal contactSSN As String,
                                          ByVal contactMob As String,
                                          ByVal contactEmail As String,
                                          ByVal custMax As Double,
                                          ByVal custStatusNo As Integer,
                                          ByVal discount As Double,
                                          ByVal custPayNo As Integer,
                                          ByVal needStamp As Boolean,
                                          ByVal taxType As Integer,
                                          ByVal Pricetype As Integer,
                                          ByVal ClientID As Integer,
                                          ByVal RegisterDate As Date, ByVal PointsCard As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal CustPhone2 As String, ByVal CityID As Integer, ByVal RegionID As Integer, ByVal BranchID As Integer, Optional ByVal ExpirationCard As String = "", Optional CVV2 As String = "", Optional ByVal country As Integer = 0, Optional ByVal ZIP_ID As Integer = 0, Optional ByVal BranchIDCallCenter As Integer = 0, Optional ByVal Comp_ID As Integer = 0, Optional ByVal PWD As String = "") As Integer

        Return CustomerData.UpdateCustomer(custID,
                                             custGrpNo,
                                             custSSN,
                                             custName,
                                             custPhone,
                                             custFax,
                                             custAddress,
                                             custEMail,
                                             notes,
                                             contactPerson,
                                             contactSSN,
                                             contactMob,
                                             contactEmail,
                                             custMax,
                                             custStatusNo,
                                             discount,
                                             custPayNo,
                                             needStamp,
                                             taxType,
                                             Pricetype,
                                             ClientID, RegisterDate, PointsCard, StartDate, EndDate, CustPhone2, CityID, RegionID, BranchID, ExpirationCard, CVV2, country, ZIP_ID, BranchIDCallCenter, Comp_ID, PWD)
    End Function
    ''' <summary>
    ''' Narrow update of address, notes and call-center branch for one customer. With no declared
    ''' return type it returns Object, holding whatever UpdateCustomerD gives back.
    ''' </summary>
    Public Shared Function ModifyCustomerD(ByVal custID As Integer,
  ByVal custAddress As String,
  ByVal notes As String,
  ByVal BranchIDCallCenter As Integer, ByVal CompId As Integer,
  ByVal BranchID As Integer)

        ' CompId comes before BranchID in this call, after BranchIDCallCenter. All three are
        ' Integer, so a swapped argument compiles and updates the wrong scope.
        Return CustomerData.UpdateCustomerD(custID, custAddress, notes, BranchIDCallCenter, CompId, BranchID)

    End Function
    ''' <summary>
    ''' Looks up call-center rows by extension alone and returns a DataTable. Neither this read nor
    ''' GetLastCallCenterPhoneNo is scoped by company or branch.
    ''' </summary>
    Public Shared Function GetCallCenterPhoneNo(ByVal Extension As String) As DataTable
        Return CustomerData.GetCallCenterPhoneNo(Extension)
    End Function
    Public Shared Function GetLastCallCenterPhoneNo(ByVal Extension As String) As DataTable
        Return CustomerData.GetLastCallCenterPhoneNo(Extension)
    End Function
    ''' <summary>
    ''' Update and delete both identify the call-center row by extension, phone number, start date
    ''' and start time. All four are passed as strings with no parsing here, so they must already be
    ''' in the form CustomerData expects.
    ''' </summary>
    Public Shared Function UpdateCallCenterPhoneNo(ByVal Extension As String, ByVal PhoneNm As String, ByVal StartCallingDate As String, ByVal StartCallingTime As String)
        Return CustomerData.UpdateCallCenterPhoneNo(Extension, PhoneNm, StartCallingDate, StartCallingTime)
    End Function
    Public Shared Function DeleteCallCenterPhoneNo(ByVal Extension As String, ByVal PhoneNm As String, ByVal StartCallingDate As String, ByVal StartCallingTime As String)
        Return CustomerData.DeleteCallCenterPhoneNo(Extension, PhoneNm, StartCallingDate, StartCallingTime)
    End Function
    ''' <summary>
    ''' Deletes by customer, company and branch. The three Check...RemoveCustomer wrappers below
    ''' take the same argument triple, but this class does not chain them, so running them before a
    ''' delete is up to the caller.
    ''' </summary>
    Public Shared Function RemoveCustomer(ByVal custID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return CustomerData.DeleteCustomer(custID, CompID, BranchID)
    End Function
    Public Shared Function CheckHoldTableRemoveCustomer(ByVal custID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return CustomerData.CheckHoldTableRemoveCustomer(custID, CompID, BranchID)
    End Function
    ''' <summary>
    ''' This is the only one of the three removal checks declared to return a DataTable; the
    ''' hold-table and master-invoice checks return Object.
    ''' </summary>
    Public Shared Function CheckSlaveDTableRemoveCustomer(ByVal custID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return CustomerData.CheckSlaveDTableRemoveCustomer(custID, CompID, BranchID)
    End Function
    Public Shared Function CheckMasterInvRemoveCustomer(ByVal custID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return CustomerData.CheckMasterInvRemoveCustomer(custID, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Takes the payment number No rather than a customer ID, together with company and branch.
    ''' </summary>
    Public Shared Function RemoveCustomerPayment(ByVal No As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return CustomerData.DeleteCustomerPayment(No, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Unlike UpdateCustomerPayment, this takes no company or branch: the payment is kept under the
    ''' login's (PrintCrystalReport.r_CompID/r_BranchID). P_value and P_Total are Double here.
    ''' </summary>
    Public Shared Function InsertCustomerPayment(ByVal ID As Integer, ByVal No As Integer, ByVal P_value As Double, ByVal P_Date As Date, ByVal P_Total As Double, ByVal P_tyep As Integer)
        Return CustomerData.InsertCustomerPayment(ID, No, P_value, P_Date, P_Total, P_tyep, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Argument order here is ID, P_value, then No, and a status replaces the total that
    ''' InsertCustomerPayment takes. Callers moving between the two must not reuse the same
    ''' positional list.
    ''' </summary>
    Public Shared Function UpdateCustomerPayment(ByVal ID As Integer, ByVal P_value As Double, ByVal No As Integer, ByVal P_Date As Date, ByVal P_statuse As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return CustomerData.UpdateCustomerPayment(ID, P_value, No, P_Date, P_statuse, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Returns rent payments filtered by the number No within one company and branch, as a DataSet.
    ''' </summary>
    Public Shared Function SelectAll_RentCustomerPayment(ByVal No As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return CustomerData.SelectAll_RentCustomerPayment(No, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Takes no company or branch and calls SelectAll_RentCustomerInformations, so the result is
    ''' whatever that unscoped query returns.
    ''' </summary>
    Public Shared Function GetAll_RentCustomerInformations() As DataSet
        Return CustomerData.SelectAll_RentCustomerInformations()
    End Function
    ''' <summary>
    ''' The GetAll_ name here maps to the data layer's SelectAll_CustomerInformations, scoped by
    ''' company and branch.
    ''' </summary>
    Public Shared Function GetAll_CustomerInformations(ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return CustomerData.SelectAll_CustomerInformations(CompID, BranchID)
    End Function
    ''' <summary>
    ''' The parameters are untyped and therefore Object, so any value compiles; any conversion
    ''' happens in CustomerData. Returns a DataTable, while GetCustomerInformations_ByID returns a
    ''' DataSet.
    ''' </summary>
    Public Shared Function Get_CustomerInformationsByID(ByVal CustID, ByVal CompId, ByVal BranchId) As DataTable
        Return CustomerData.Get_CustomerInformationsByID(CustID, CompId, BranchId)
    End Function
#Region " Customer Dal "
    ''' <summary>
    ''' Keyed only by points-card number, with no company or branch, and returns the total as
    ''' Decimal.
    ''' </summary>
    Public Shared Function GetTotalPoints(ByVal PointCardNo As String) As Decimal
        Return CustomerData.GetTotalPoints(PointCardNo)
    End Function
    ''' <summary>
    ''' The customer number is a String here, and company and branch come from PrintCrystalReport
    ''' rather than from arguments.
    ''' </summary>
    Public Shared Function Get_CustomerTransactionInfo(ByVal PointCardNo As String, ByVal CustNo As String) As DataTable
        Return CustomerData.Get_CustomerTransactionInfo(PointCardNo, CustNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Company and branch are read from PrintCrystalReport, so the answer depends on those shared
    ''' values at call time.
    ''' </summary>
    Public Shared Function IsCustomerHasAutoSendingSales(ByVal Cust_Id As Integer) As Boolean
        Return CustomerData.IsCustomerHasAutoSendingSales(Cust_Id, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Argument order is customer, branch, company, which differs from UpdateCustomerBranch further
    ''' down even though both touch the call-center branch.
    ''' </summary>
    Public Shared Function UpdateCustomerBranchIDCallCenter(ByVal CustID As Integer, ByVal BrID As Integer, ByVal CompID As Integer) As Boolean

        Return CustomerData.UpdateCustomerBranchIDCallCenter(CustID, BrID, CompID)
    End Function
    ''' <summary>
    ''' BranchID comes before CompID, the reverse of most methods here. Both are Integer, so
    ''' swapping them compiles and targets the wrong company or branch.
    ''' </summary>
    Public Shared Function UpdateLocalOrder(ByVal TableNo As Integer, ByVal BranchID As Integer, ByVal CompID As Integer) As Boolean

        Return CustomerData.UpdateLocalOrder(TableNo, BranchID, CompID)
    End Function


    ''' <summary>
    ''' Again takes BranchID before CompID and forwards them in that order.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformationsByIsHold(ByVal BranchID As Integer, ByVal CompID As Integer) As DataSet

        Return CustomerData.SelectAll_CustomerInformationsByIsHold(BranchID, CompID)

    End Function
    ''' <summary>
    ''' Both phone searches take the same arguments. They differ only in the CustomerData query they
    ''' call, and the Branches variant's wider or narrower scope is defined there.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformations_ByPhone(ByVal Phone As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return CustomerData.SelectAll_CustomerInformations_ByPhone(Phone, CompID, BranchID)
    End Function
    Public Shared Function SelectAll_CustomerInformations_ByPhoneBranches(ByVal Phone As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return CustomerData.SelectAll_CustomerInformations_ByPhoneBranches(Phone, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Maps to SelectCustomerInformations_ByID and returns a DataSet, unlike
    ''' Get_CustomerInformationsByID above, which returns a DataTable.
    ''' </summary>
    Public Shared Function GetCustomerInformations_ByID(ByVal custID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Return CustomerData.SelectCustomerInformations_ByID(custID, CompID, BranchID)

    End Function

    ''' <summary>
    ''' GetCustomerGift_ByID and CustomerGiftTabel_ByID take the same customer, company and branch
    ''' triple but call different queries.
    ''' </summary>
    Public Shared Function GetCustomerGift_ByID(ByVal custID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Return CustomerData.GetCustomerGift_ByID(custID, CompID, BranchID)

    End Function
    Public Shared Function CustomerGiftTabel_ByID(ByVal custID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Return CustomerData.CustomerGiftTabel_ByID(custID, CompID, BranchID)

    End Function
    ''' <summary>
    ''' The tree lookups by name and by ID return DataSets, while the Select-Customer_Tree methods
    ''' below return DataTables.
    ''' </summary>
    Public Shared Function GetCustomerTreeInformations_ByName(ByVal Name As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Return CustomerData.GetCustomerTreeInformations_ByName(Name, CompID, BranchID)

    End Function
    Public Shared Function GetCustomerTreeInformations_ByID(ByVal custID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Return CustomerData.GetCustomerTreeInformations_ByID(custID, CompID, BranchID)

    End Function
    ''' <summary>
    ''' Filters by Sub_ID, while the next two filter by Node_ID; all three are scoped by company and
    ''' branch.
    ''' </summary>
    Public Shared Function SelectCustomer_Tree(ByVal Sub_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Return CustomerData.SelectCustomer_Tree(Sub_ID, CompID, BranchID)

    End Function
    Public Shared Function SelectCustomer_TreeByNode(ByVal Node_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Return CustomerData.SelectCustomer_TreeByNode(Node_ID, CompID, BranchID)

    End Function
    Public Shared Function SelectCustomer_TreeLevel(ByVal Node_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Return CustomerData.SelectCustomer_TreeLevel(Node_ID, CompID, BranchID)

    End Function
    ''' <summary>
    ''' Returns every tree row for one company and branch, with no node filter.
    ''' </summary>
    Public Shared Function SelectCustomer_TreeAll(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Return CustomerData.SelectCustomer_TreeAll(CompID, BranchID)

    End Function
    ''' <summary>
    ''' Passes Info as the search value to SelectCustomerInformations_ByPhone, a different query
    ''' from the SelectAll_CustomerInformations_ByPhone wrapper above.
    ''' </summary>
    Public Shared Function GetCustomerInformations_ByPhone(ByVal Info As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Return CustomerData.SelectCustomerInformations_ByPhone(Info, CompID, BranchID)

    End Function
    ''' <summary>
    ''' Lists customers in one customer group (CustGrpNo) within a company and branch.
    ''' </summary>
    Public Shared Function GetCustomer_ByGroupID(ByVal CustGrpNo As Integer, ByVal CompId As Integer, ByVal BranchID As Integer) As DataSet

        Return CustomerData.SelectCustomer_ByGroupID(CustGrpNo, CompId, BranchID)

    End Function
    ''' <summary>
    ''' Returns the data layer's last serial for the company and branch as an Integer.
    ''' </summary>
    Public Shared Function GetLastSrl_Customer(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer

        Return CustomerData.SelectLastSrl_Customer(CompID, BranchID)

    End Function

    ''' <summary>
    ''' Takes a UserID and returns an Integer. CheckIfTaxFreeOrEBTTheCustomer takes the same
    ''' arguments but returns a DataTable with its own result shape.
    ''' </summary>
    Public Shared Function CheckIfTaxFreeTheCustomer(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer

        Return CustomerData.CheckIfTaxFreeTheCustomer(UserID, CompID, BranchID)

    End Function
    Public Shared Function CheckIfTaxFreeOrEBTTheCustomer(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Return CustomerData.CheckIfTaxFreeOrEBTTheCustomer(UserID, CompID, BranchID)

    End Function

    ''' <summary>
    ''' SelectAll_CustomerInformationByID and SelectAll_CustomerInformation differ only in name and
    ''' query; both return DataTables for one company and branch.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformationByID(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return CustomerData.SelectAll_CustomerInformationByID(CompID, BranchID)
    End Function

    Public Shared Function SelectAll_CustomerInformation(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Return CustomerData.SelectAll_CustomerInformation(CompID, BranchID)

    End Function
    ''' <summary>
    ''' Returns the highest tree ID as computed by the data layer for the company and branch.
    ''' </summary>
    Public Shared Function Max_treeID(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer

        Return CustomerData.Max_treeID(CompID, BranchID)

    End Function
    ''' <summary>
    ''' Gift value and invoice total are Decimal here, while the tree-setting levels below are
    ''' Double.
    ''' </summary>
    Public Shared Function InsertCust_Gift(ByVal Cust_No As Integer, ByVal Cust_giftValue As Decimal, ByVal Cust_TotalInv As Decimal, ByVal Create_Date As Date, ByVal CompID As Integer, ByVal BranchID As Integer)

        Return CustomerData.InsertCust_Gift(Cust_No, Cust_giftValue, Cust_TotalInv, Create_Date, CompID, BranchID)

    End Function
    ''' <summary>
    ''' InsertCustomerTree and UpdateCustomerTree take the same eight arguments in the same order,
    ''' so the same argument list can serve both.
    ''' </summary>
    Public Shared Function InsertCustomerTree(ByVal ID As Integer, ByVal Sub_ID As Integer, ByVal Level_ID As Integer, ByVal Main_ID As Integer, ByVal Tree_ID As Integer, ByVal Node_ID As String, ByVal CompID As Integer, ByVal BranchID As Integer)

        Return CustomerData.InsertCustomerTree(ID, Sub_ID, Level_ID, Main_ID, Tree_ID, Node_ID, CompID, BranchID)

    End Function

    ''' <summary>
    ''' Fifteen positional arguments. Level1 through Level5 and All_level are adjacent Doubles, so
    ''' any misordering compiles and stores values under the wrong level.
    ''' </summary>
    Public Shared Function InsertCustomerTree_Setting(ByVal Sub_ID As Integer, ByVal Level As Integer, ByVal Main_ID As Integer, ByVal NodeID As String, ByVal Up_Tolevel As Integer, ByVal Level1 As Double, ByVal Level2 As Double, ByVal Level3 As Double, ByVal Level4 As Double, ByVal Level5 As Double, ByVal All_level As Double, ByVal G_St As Integer, ByVal P_St As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)

        Return CustomerData.InsertCustomerTree_Setting(Sub_ID, Level, Main_ID, NodeID, Up_Tolevel, Level1, Level2, Level3, Level4, Level5, All_level, G_St, P_St, CompID, BranchID)

    End Function
    ''' <summary>
    ''' Takes no company or branch and matches the setting row by Sub_ID alone.
    ''' </summary>
    Public Shared Function UpdateCustomerTree_Setting(ByVal Sub_ID As Integer, ByVal Up_Tolevel As Integer, ByVal Level1 As Double, ByVal Level2 As Double, ByVal Level3 As Double, ByVal Level4 As Double, ByVal Level5 As Double, ByVal All_level As Double, ByVal G_St As Integer, ByVal P_St As Integer)

        Return CustomerData.UpdateCustomerTree_Setting(Sub_ID, Up_Tolevel, Level1, Level2, Level3, Level4, Level5, All_level, G_St, P_St)

    End Function
    ''' <summary>
    ''' Deletes tree rows for one Sub_ID within a company and branch.
    ''' </summary>
    Public Shared Function DeletCustomerTree(ByVal Sub_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)

        Return CustomerData.DeletCustomerTree(Sub_ID, CompID, BranchID)


    End Function

    Public Shared Function UpdateCustomerTree(ByVal ID As Integer, ByVal Sub_ID As Integer, ByVal Level_ID As Integer, ByVal Main_ID As Integer, ByVal Tree_ID As Integer, ByVal Node_ID As String, ByVal CompID As Integer, ByVal BranchID As Integer)

        Return CustomerData.UpdateCustomerTree(ID, Sub_ID, Level_ID, Main_ID, Tree_ID, Node_ID, CompID, BranchID)

    End Function


    Public Shared Function UpdateCustomerTree_Setting2(ByVal Cust_ID As Integer, ByVal Level As Integer, ByVal Main_ID As Integer, ByVal NodeID As String, ByVal CompID As Integer, ByVal BranchID As Integer)

        Return CustomerData.UpdateCustomerTree_Setting2(Cust_ID, Level, Main_ID, NodeID)

    End Function
    ''' <summary>
    ''' Takes no arguments and, with no declared return type, returns Object.
    ''' </summary>
    Public Shared Function GetAll_CustomerTree()

        Return CustomerData.GetAll_CustomerTree()

    End Function
    Public Shared Function GetAll_CustomerTreeSetting(ByVal Cust_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)

        Return CustomerData.GetAll_CustomerTreeSetting(Cust_ID)

    End Function
    ''' <summary>
    ''' Lists customers for the company and branch through the HaveCar query, as a DataTable.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformations_HaveCar(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Return CustomerData.SelectAll_CustomerInformations_HaveCar(CompID, BranchID)

    End Function
    ''' <summary>
    ''' Card is untyped (Object), and company and branch come from PrintCrystalReport.
    ''' </summary>
    Public Shared Function SelectCustByCard(ByVal Card) As DataTable

        Return CustomerData.SelectCustByCard(Card, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    ''' <summary>
    ''' SelectCity, SelectRegion and SelectDValue form a cascade. Cities come first, then regions
    ''' for a CityID, then values for a RegionID, matching the CityID and RegionID properties this
    ''' class stores.
    ''' </summary>
    Public Shared Function SelectCity(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Return CustomerData.SelectCity(CompID, BranchID)

    End Function
    Public Shared Function SelectRegion(ByVal CityID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Return CustomerData.SelectRegion(CityID, CompID, BranchID)

    End Function
    Public Shared Function SelectDValue(ByVal RegionID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Return CustomerData.SelectDValue(RegionID, CompID, BranchID)

    End Function
    ''' <summary>
    ''' UserID is Object and there is no company or branch; the result is returned as a String.
    ''' </summary>
    Public Shared Function SelectPointsCardNumber(ByVal UserID As Object) As String
        Return CustomerData.SelectPointsCardNumber(UserID)
    End Function

    ''' <summary>
    ''' Returns an Integer count for one points-card number within a company and branch.
    ''' </summary>
    Public Shared Function SelectCountPointsCardNumber(ByVal PointsCard As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Return CustomerData.SelectCountPointsCardNumber(PointsCard, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Updates the points card by customer ID alone, with no company or branch.
    ''' </summary>
    Public Shared Function UpdateCustomerPointsCard(ByVal ID As Integer, ByVal PointsCard As String) As Boolean
        Return CustomerData.UpdateCustomerPointsCard(ID, PointsCard)
    End Function
    ''' <summary>
    ''' This overload sends only the card number; the one below also sends an initial CountPoints.
    ''' </summary>
    Public Shared Function AddNewPointCard(ByVal PointsCard As String) As Boolean
        Return CustomerData.AddNewPointCard(PointsCard)
    End Function
    Public Shared Function AddNewPointCard(ByVal PointsCard As String, ByVal CountPoints As Decimal) As Boolean
        Return CustomerData.AddNewPointCard(PointsCard, CountPoints)
    End Function
    ''' <summary>
    ''' All eight parameters are untyped Objects passed positionally, so nothing at compile time
    ''' checks their order or types.
    ''' </summary>
    Public Shared Function RigesterTranscionsPointsForCustomer(ByVal PointsCard, ByVal CountPoints, ByVal TransctionType, ByVal InvId, ByVal UserId, ByVal CompId, ByVal BranchId, ByVal PointId) As Boolean
        Return CustomerData.RigesterTranscionsPointsForCustomer(PointsCard, CountPoints, TransctionType, InvId, UserId, CompId, BranchId, PointId)
    End Function
#End Region
    Public Shared Function SelectAll_MainCusumers(ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return CustomerData.SelectAll_MainCusumers(CompID, BranchID)
    End Function
    ''' <summary>
    ''' The lowercase countries wrapper calls SelectCountry and returns a DataTable.
    ''' </summary>
    Public Shared Function countries(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return CustomerData.SelectCountry(CompID, BranchID)
    End Function
    ''' <summary>
    ''' Searches by a partial name within one company and branch.
    ''' </summary>
    Public Shared Function GetCustomerInformations_ByPartName(ByVal Name As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return CustomerData.GetCustomerInformations_ByPartName(Name, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Keyed by points-card number. Expiration and CVV2 default to empty strings when omitted.
    ''' </summary>
    Public Shared Function ModifyCashCardInfo(ByVal PointsCard As String, Optional ByVal ExpirationCard As String = "", Optional ByVal CVV2 As String = "")
        Return CustomerData.ModifyCashCardInfo(PointsCard, ExpirationCard, CVV2)
    End Function
    ''' <summary>
    ''' Takes a customer ID only and, with no declared return type, returns Object.
    ''' </summary>
    Public Shared Function AddCardOneYear(ByVal ID As Integer)
        Return CustomerData.AddCardOneYear(ID)
    End Function

    ''' <summary>
    ''' Looks up card information for one customer within a company and branch.
    ''' </summary>
    Public Shared Function Check_Cust_Card(ByVal Cust_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return CustomerData.Check_Cust_Card(Cust_ID, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Mirrors SaveCustomer but calls AddNewCustomer_LinkedServer and adds _IpAdress and _DbName
    ''' after _BranchIDCallCenter. Those two come only from the constructor, since their properties
    ''' are read-only.
    ''' </summary>
    Public Function AddNewCustomer_LinkedServer() As Integer
        Return CustomerData.AddNewCustomer_LinkedServer(_CustID,
                                                        _CustGrpNo,
                                                        _CustSSN,
                                                        _CustName,
                                                        _CustPhone,
                                                        _CustFax,
                                                        _CustAddress,
                                                        _CustEMail,
                                                        _Notes,
                                                        _ContactPerson,
                                                        _ContactSSN,
                                                        _ContactMobile,
                                                        _ContactEmail,
                                                        _CustMax,
                                                        _CustStatusNo,
                                                        _Discount,
                                                        _CustPayType,
                                                        _NeedStamp,
                                                        _TaxType,
                                                        _PriceType,
                                                        _ClientID,
                                                        _RegisterDate,
                                                       _PointsCard, _StartDate, _EndDate, _CustPhone2, _CityID, _RegionID, _BranchID, _ExpirationCard, _CVV2, _country, Me._ZIP_ID, _ApiVendorId, _BranchIDCallCenter, _IpAdress, _DbName, _CopmId)
    End Function
    ''' <summary>
    ''' Shared and needs no instance. It identifies the customer by phone and passes the call-center
    ''' branch, IP address, database name, branch and company positionally.
    ''' </summary>
    Public Shared Function AddNewCustomer_ToBranchFromCenter(ByVal CustPhone As String, ByVal BranchIDCallCenter As Integer, ByVal IpAdress As String, ByVal DbName As String, ByVal BranchID As Integer, ByVal CompID As Integer) As Integer
        Return CustomerData.AddNewCustomer_ToBranchFromCenter(CustPhone, BranchIDCallCenter, IpAdress, DbName, BranchID, CompID)
    End Function
    Public Shared Function UpdateCustomer_LinkedServer(ByVal custID As Integer, ByVal custGrpNo As Integer, ByVal custSSN As String, ByVal custName As String, ByVal custPhone As String, ByVal custFax As String, ByVal custAddress As String, ByVal custEMail As String, ByVal notes As String, ByVal contactPerson As String, ByVal contactSSN As String, ByVal contactMob As String, ByVal contactEmail As String, ByVal custMax As Double, ByVal custStatusNo As Integer, ByVal discount As Double, ByVal custPayNo As Integer, ByVal needStamp As Boolean, ByVal taxType As Integer,
 ByVal Pricetype As Integer, ByVal ClientID As Integer,
ByVal RegisterDate As Date, ByVal PointsCard As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal CustPhone2 As String, ByVal CityID As Integer, ByVal RegionID As Integer, ByVal BranchID As Integer, Optional ByVal ExpirationCard As String = "", Optional CVV2 As String = "", Optional ByVal country As Integer = 0, Optional ByVal ZIP_ID As Integer = 0, Optional ByVal BranchIDCallCenter As Integer = 0) As Object
        Return Nothing
    End Function
    ''' <summary>
    ''' Takes only Cust_ID, with no company or branch, and returns a DataSet.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformationByID2(ByVal Cust_ID As Integer) As DataSet
        Return CustomerData.SelectAll_CustomerInformationByID2(Cust_ID)

    End Function
    ''' <summary>
    ''' Order is customer, call-center branch, company, branch, unlike
    ''' UpdateCustomerBranchIDCallCenter above.
    ''' </summary>
    Public Shared Function UpdateCustomerBranch(ByVal custID As Integer, ByVal BranchIDCallCenter As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Return CustomerData.UpdateCustomerBranch(custID, BranchIDCallCenter, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Looks up group details by customer ID alone.
    ''' </summary>
    Public Shared Function SelectCustomerGroupDetails(ByVal CustID As Integer) As DataTable
        Return CustomerData.SelectCustomerGroupDetails(CustID)
    End Function
    ''' <summary>
    ''' Sends a single Boolean with no customer, company or branch.
    ''' </summary>
    Public Shared Function UpdateCustomerOffer(ByVal IsYes As Boolean) As Boolean
        Return CustomerData.UpdateCustomerOffer(IsYes)
    End Function

    ''' <summary>
    ''' StartDate and EndDate are untyped Objects, and company and branch come from
    ''' PrintCrystalReport.
    ''' </summary>
    Public Shared Function UpdateMasterAndSlaveCustomerOffer(ByVal StartDate, ByVal EndDate) As Boolean
        Return CustomerData.UpdateMasterAndSlaveCustomerOffer(StartDate, EndDate, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Searches customers by IMEI within one company and branch and returns a DataSet.
    ''' </summary>
    Public Shared Function GeGetCustomerInformations_ByIMEI(ByVal IMEI As String, ByVal compID As Integer, ByVal BranchID As Integer) As DataSet
        Return CustomerData.GeGetCustomerInformations_ByIMEI(IMEI, compID, BranchID)
    End Function
End Class
