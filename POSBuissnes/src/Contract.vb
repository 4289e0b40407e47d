' Models a customer record and hands customer, payment, gift, tree and points-card operations to
' CustomerData in the data-access layer. An instance is filled once through the constructor,
' exposed through read-only properties, and written out only by SaveCustomer. Every other
' operation is Shared and needs no instance. Most Shared methods append
' PrintCrystalReport.r_CompID and r_BranchID, so their results are scoped by whatever company and
' branch those shared values hold when the call runs. Apart from the fixed values SaveCustomer and
' the update methods add, arguments and return values pass through unchanged.
Imports POSDataAccess

''' <summary>
''' Apart from StartDate and EndDate, every value is set only in the constructor. Changes to a
''' stored customer go through the Shared ModifyCustomer, not through this object.
''' </summary>
Public Class Contract

    Private _CustID As Integer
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
    ''' Has no public getter. Together with _RegisterDate, it is read only by SaveCustomer, which
    ''' sends it to AddCustomer.
    ''' </summary>
    Private _ClientID As Integer
    Private _RegisterDate As DateTime
    ''' <summary>
    ''' These two are auto-implemented and writable, unlike the other values. Changing them after
    ''' construction changes what SaveCustomer sends, because their implicit backing fields
    ''' _StartDate and _EndDate are what SaveCustomer passes.
    ''' </summary>
    Public Property StartDate As DateTime
    Public Property EndDate As DateTime


    Public ReadOnly Property CustID() As Integer
        Get
            Return _CustID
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
     ''' Copies its 25 arguments into fields one for one with no checks, so empty strings, Nothing
     ''' and negative amounts are stored as given. Some parameter names differ from their fields
     ''' (Person to _ContactPerson, NeedStmp to _NeedStamp, price to _PriceType), so match by
     ''' position when adding a value.
     ''' </summary>
     Sub New(ByVal ID As Integer, ByVal GrpNo As Integer, ByVal CustSSN As String, ByVal Name As String, ByVal Address As String, ByVal Phone As String, ByVal Fax As String, ByVal CustEMail As String, ByVal Notes As String, ByVal Person As String, ByVal ContactSSN As String, ByVal ContactMobile As String, ByVal ContactEmail As String, ByVal CustMax As Double, ByVal StatusNo As Integer, ByVal Discount As Double, ByVal PayType As Integer, ByVal NeedStmp As Boolean, ByVal Tax As Integer, ByVal price As Integer, ByVal ClientID As Integer, ByVal RegisterDate As DateTime, ByVal PointsCard As String, ByVal StartDate As DateTime, ByVal EndDate As DateTime)
        _CustID = ID
        _CustGrpNo = GrpNo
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
        ' Assigning the implicit backing fields has the same effect as setting StartDate and
        ' EndDate.
        _StartDate = StartDate
        _EndDate = EndDate
    End Sub


    ''' <summary>
    ''' Returns AddCustomer's integer result unchanged; what that number holds is decided there.
    ''' </summary>
    Public Function SaveCustomer() As Integer
        ' The order here is phone, fax, address, unlike the constructor's address, phone, fax,
        ' because it follows AddCustomer's signature. After the 25 customer values come twelve
        ' fixed arguments: empty strings and zeros, with r_BranchID fourth and r_CompID eleventh.
        ' Adding a parameter to AddCustomer means keeping these positions aligned.
        Return CustomerData.AddCustomer(Me._CustID, Me._CustGrpNo, Me._CustSSN, Me._CustName, Me._CustPhone, Me._CustFax, Me._CustAddress, Me._CustEMail, Me._Notes, Me._ContactPerson, Me._ContactSSN, Me._ContactMobile, Me._ContactEmail, Me._CustMax, Me._CustStatusNo, Me._Discount, Me._CustPayType, Me._NeedStamp, Me._TaxType, Me._PriceType, Me._ClientID, Me._RegisterDate, Me._PointsCard, Me._StartDate, Me._EndDate,
                                        "", 0, 0, PrintCrystalReport.r_BranchID, "", "", 0, 0, 0, 0, PrintCrystalReport.r_CompID, "")
    End Function

    ''' <summary>
    ''' Being Shared, it updates a stored customer from the given values without a Contract
    ''' instance. It takes the same 25 values as the constructor, but in AddCustomer's order with
    ''' phone and fax before address. With no As clause, its result is typed Object.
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
                                          ByVal RegisterDate As DateTime,
                                          ByVal PointsCard As String,
                                          ByVal StartDate As DateTime,
                                          ByVal EndDate As DateTime)

        ' Ten fixed arguments follow the customer values, two fewer than in SaveCustomer.
        ' r_BranchID is fourth, r_CompID is last, and the gaps are empty strings and zeros.
        Return CustomerData.UpdateCustomer(custID, custGrpNo, custSSN, custName, custPhone, custFax, custAddress, custEMail, notes, contactPerson, contactSSN, contactMob, contactEmail, custMax, custStatusNo, discount, custPayNo, needStamp, taxType, Pricetype, ClientID, RegisterDate, PointsCard, StartDate, EndDate,
                                           "", 0, 0, PrintCrystalReport.r_BranchID, "", "", 0, 0, 0, PrintCrystalReport.r_CompID)

    End Function


    ''' <summary>
    ''' Changes only the address and notes of one customer. A literal 0 is passed ahead of company
    ''' and branch.
    ''' </summary>
    Public Shared Function ModifyCustomerD(ByVal custID As Integer, ByVal custAddress As String, ByVal notes As String)

        Return CustomerData.UpdateCustomerD(custID, custAddress, notes, 0, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    Public Shared Function RemoveCustomer(ByVal custID As Integer)
        Return CustomerData.DeleteCustomer(custID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Identified by a payment number rather than a customer ID.
    ''' </summary>
    Public Shared Function RemoveCustomerPayment(ByVal No As Integer)
        Return CustomerData.DeleteCustomerPayment(No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' The order here is ID, No, value, but UpdateCustomerPayment below takes ID, value, No, so
    ''' check positions when calling either.
    ''' </summary>
    Public Shared Function InsertCustomerPayment(ByVal ID As Integer, ByVal No As Integer, ByVal P_value As Double, ByVal P_Date As Date, ByVal P_Total As Double, ByVal P_tyep As Integer)

        Return CustomerData.InsertCustomerPayment(ID, No, P_value, P_Date, P_Total, P_tyep, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    Public Shared Function UpdateCustomerPayment(ByVal ID As Integer, ByVal P_value As Double, ByVal No As Integer, ByVal P_Date As Date, ByVal P_statuse As Integer)

        Return CustomerData.UpdateCustomerPayment(ID, P_value, No, P_Date, P_statuse, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    Public Shared Function SelectAll_RentCustomerPayment(ByVal No As Integer) As System.Data.DataSet
        Return CustomerData.SelectAll_RentCustomerPayment(No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Neither this nor GetAll_CustomerInformations below passes a company or branch, unlike the
    ''' lookups around them.
    ''' </summary>
    Public Shared Function GetAll_RentCustomerInformations() As System.Data.DataSet
        Return CustomerData.SelectAll_RentCustomerInformations()
    End Function

    Public Shared Function GetAll_CustomerInformations() As System.Data.DataSet
        Return CustomerData.SelectAll_CustomerInformations()
    End Function

    ''' <summary>
    ''' Calls a different data method from GetCustomerInformations_ByPhone further down, although
    ''' both take a phone string and the same scoping.
    ''' </summary>
    Public Shared Function SelectAll_CustomerInformations_ByPhone(ByVal Phone As String) As System.Data.DataSet
        Return CustomerData.SelectAll_CustomerInformations_ByPhone(Phone, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetCustomerInformations_ByID(ByVal custID As Integer) As System.Data.DataSet
        Return CustomerData.SelectCustomerInformations_ByID(custID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetCustomerGift_ByID(ByVal custID As Integer) As System.Data.DataSet
        Return CustomerData.GetCustomerGift_ByID(custID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function CustomerGiftTabel_ByID(ByVal custID As Integer) As System.Data.DataSet
        Return CustomerData.CustomerGiftTabel_ByID(custID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetCustomerTreeInformations_ByName(ByVal Name As String) As System.Data.DataSet
        Return CustomerData.GetCustomerTreeInformations_ByName(Name, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetCustomerTreeInformations_ByID(ByVal custID As Integer) As System.Data.DataSet
        Return CustomerData.GetCustomerTreeInformations_ByID(custID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function


    ''' <summary>
    ''' The tree lookups here return a DataTable rather than a DataSet, so callers read rows without
    ''' choosing a table.
    ''' </summary>
    Public Shared Function SelectCustomer_Tree(ByVal Sub_ID As Integer) As System.Data.DataTable
        Return CustomerData.SelectCustomer_Tree(Sub_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function SelectCustomer_TreeByNode(ByVal Node_ID As Integer) As System.Data.DataTable
        Return CustomerData.SelectCustomer_TreeByNode(Node_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID) 
    End Function
    Public Shared Function SelectCustomer_TreeLevel(ByVal Node_ID As Integer) As System.Data.DataTable
        Return CustomerData.SelectCustomer_TreeLevel(Node_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

     Public Shared Function SelectCustomer_TreeAll() As System.Data.DataTable
        Return CustomerData.SelectCustomer_TreeAll(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function


    Public Shared Function GetCustomerInformations_ByPhone(ByVal PhoneNo As String) As System.Data.DataSet
        Return CustomerData.SelectCustomerInformations_ByPhone(PhoneNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetCustomer_ByGroupID(ByVal CustGrpNo As Integer) As System.Data.DataSet
        Return CustomerData.SelectCustomer_ByGroupID(CustGrpNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetLastSrl_Customer() As Integer
        Return CustomerData.SelectLastSrl_Customer(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' UserID has no type, so it arrives as Object and reaches the data layer without conversion.
    ''' SelectCustByCard and SelectPointsCardNumber take their argument the same way.
    ''' </summary>
    Public Shared Function CheckIfTaxFreeTheCustomer(ByVal UserID) As Integer

        Return CustomerData.CheckIfTaxFreeTheCustomer(UserID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    Public Shared Function SelectAll_CustomerInformationByID() As System.Data.DataTable

        Return CustomerData.SelectAll_CustomerInformationByID(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    Public Shared Function SelectAll_CustomerInformation() As System.Data.DataTable

        Return CustomerData.SelectAll_CustomerInformation(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    ''' <summary>
    ''' Returns the integer from Max_treeID for the current company and branch.
    ''' </summary>
    Public Shared Function Max_treeID() As Integer

        Return CustomerData.Max_treeID(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    Public Shared Function InsertCust_Gift(ByVal Cust_No As Integer, ByVal Cust_giftValue As Decimal, ByVal Cust_TotalInv As Decimal, ByVal Create_Date As Date)

        Return CustomerData.InsertCust_Gift(Cust_No, Cust_giftValue, Cust_TotalInv, Create_Date, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    ''' <summary>
    ''' Node_ID is a String, while the other four identifiers are integers.
    ''' </summary>
    Public Shared Function InsertCustomerTree(ByVal ID As Integer, ByVal Sub_ID As Integer, ByVal Level_ID As Integer, ByVal Main_ID As Integer, ByVal Tree_ID As Integer, ByVal Node_ID As String)

        Return CustomerData.InsertCustomerTree(ID, Sub_ID, Level_ID, Main_ID, Tree_ID, Node_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    ''' <summary>
    ''' Level1 to Level5 and All_level are Doubles passed in this order, followed by G_St and P_St
    ''' as integers.
    ''' </summary>
    Public Shared Function InsertCustomerTree_Setting(ByVal Sub_ID As Integer, ByVal Level As Integer, ByVal Main_ID As Integer, ByVal NodeID As String, ByVal Up_Tolevel As Integer, ByVal Level1 As Double, ByVal Level2 As Double, ByVal Level3 As Double, ByVal Level4 As Double, ByVal Level5 As Double, ByVal All_level As Double, ByVal G_St As Integer, ByVal P_St As Integer)

        Return CustomerData.InsertCustomerTree_Setting(Sub_ID, Level, Main_ID, NodeID, Up_Tolevel, Level1, Level2, Level3, Level4, Level5, All_level, G_St, P_St, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function


    ''' <summary>
    ''' Passes no company or branch, and leaves out Level, Main_ID and NodeID; Sub_ID is the only
    ''' identifier sent.
    ''' </summary>
    Public Shared Function UpdateCustomerTree_Setting(ByVal Sub_ID As Integer, ByVal Up_Tolevel As Integer, ByVal Level1 As Double, ByVal Level2 As Double, ByVal Level3 As Double, ByVal Level4 As Double, ByVal Level5 As Double, ByVal All_level As Double, ByVal G_St As Integer, ByVal P_St As Integer)

        Return CustomerData.UpdateCustomerTree_Setting(Sub_ID, Up_Tolevel, Level1, Level2, Level3, Level4, Level5, All_level, G_St, P_St)

    End Function

    Public Shared Function DeletCustomerTree(ByVal Sub_ID As Integer)

        Return CustomerData.DeletCustomerTree(Sub_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    Public Shared Function UpdateCustomerTree(ByVal ID As Integer, ByVal Sub_ID As Integer, ByVal Level_ID As Integer, ByVal Main_ID As Integer, ByVal Tree_ID As Integer, ByVal Node_ID As String)
        Return CustomerData.UpdateCustomerTree(ID, Sub_ID, Level_ID, Main_ID, Tree_ID, Node_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Sets Level, Main_ID and NodeID, the values UpdateCustomerTree_Setting leaves out. It is
    ''' keyed by Cust_ID and passes no company or branch.
    ''' </summary>
    Public Shared Function UpdateCustomerTree_Setting2(ByVal Cust_ID As Integer, ByVal Level As Integer, ByVal Main_ID As Integer, ByVal NodeID As String)
        Return CustomerData.UpdateCustomerTree_Setting2(Cust_ID, Level, Main_ID, NodeID)
    End Function

    ''' <summary>
    ''' With no As clause, both this and GetAll_CustomerTreeSetting return Object, and neither
    ''' passes a company or branch.
    ''' </summary>
    Public Shared Function GetAll_CustomerTree()
        Return CustomerData.GetAll_CustomerTree()
    End Function

    Public Shared Function GetAll_CustomerTreeSetting(ByVal Cust_ID As Integer)
        Return CustomerData.GetAll_CustomerTreeSetting(Cust_ID)
    End Function

    Public Shared Function SelectAll_CustomerInformations_HaveCar() As System.Data.DataTable

        Return CustomerData.SelectAll_CustomerInformations_HaveCar(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    Public Shared Function SelectCustByCard(ByVal Card) As System.Data.DataTable

        Return CustomerData.SelectCustByCard(Card, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    ''' <summary>
    ''' Passes no company or branch. The String return type converts whatever the data layer
    ''' returns.
    ''' </summary>
    Public Shared Function SelectPointsCardNumber(ByVal UserID) As String

        Return CustomerData.SelectPointsCardNumber(UserID)

    End Function

    ''' <summary>
    ''' Scoped by company and branch, while UpdateCustomerPointsCard and AddNewPointCard below are
    ''' not.
    ''' </summary>
    Public Shared Function SelectCountPointsCardNumber(ByVal PointsCard As String) As Integer

        Return CustomerData.SelectCountPointsCardNumber(PointsCard, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    ''' <summary>
    ''' This and AddNewPointCard return the data layer's Boolean unchanged.
    ''' </summary>
    Public Shared Function UpdateCustomerPointsCard(ByVal ID As Integer, ByVal PointsCard As String) As Boolean

        Return CustomerData.UpdateCustomerPointsCard(ID, PointsCard)

    End Function

    Public Shared Function AddNewPointCard(ByVal PointsCard As String) As Boolean

        Return CustomerData.AddNewPointCard(PointsCard)

    End Function

End Class
