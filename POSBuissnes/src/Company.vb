' Represents one company's settings record and passes it to the data layer. The record covers
' names, contact data, logo, tax registration, work start date, report header and footer, service
' percentage, maintenance date and three note fields. The constructor captures twenty-one values,
' eighteen of which are exposed through read-only properties, and SaveCompany sends all twenty-one
' to AddCompany in one positional call. Shared methods update, delete and query companies. Three
' of them share names with the data-access functions they call, which is why those calls are fully
' qualified.
Imports POSDataAccess.CompanyData
Public Class Company

#Region "Properity"

    Dim _CompID As Integer
    Public ReadOnly Property CompID() As Integer
        Get
            Return _CompID
        End Get
    End Property
    Dim _CompAName As String
    Public ReadOnly Property CompAName() As String
        Get
            Return _CompAName
        End Get

    End Property
    Dim _CompEName As String
    Public ReadOnly Property CompEName() As String
        Get
            Return _CompEName
        End Get
    End Property

    Dim _CompShortName As String
    Public ReadOnly Property CompShortName() As String
        Get
            Return _CompShortName
        End Get
    End Property

    Dim _CompAddress As String
    Public ReadOnly Property CompAddress() As String
        Get
            Return _CompAddress
        End Get
    End Property
    Dim _CompPhone As String
    Public ReadOnly Property CompPhone() As String
        Get
            Return _CompPhone
        End Get
    End Property
    Dim _CompFax As String
    Public ReadOnly Property CompFax() As String
        Get
            Return _CompFax
        End Get
    End Property
    Dim _CompWebSite As String
    Public ReadOnly Property CompWebSite() As String
        Get
            Return _CompWebSite
        End Get
    End Property
    Dim _CompEMail As String
    Public ReadOnly Property CompEMail() As String
        Get
            Return _CompEMail
        End Get
    End Property
    ''' <summary>
    ''' The logo is held as Object, so whatever representation the data layer accepts passes through
    ''' unchanged; nothing here checks its type.
    ''' </summary>
    Dim _CompLogo As Object
    Public ReadOnly Property CompLogo() As Object
        Get
            Return _CompLogo
        End Get
    End Property
    ''' <summary>
    ''' Tax flag. TaxNumber and TaxDate are stored whatever its value, so a company not under tax
    ''' can still carry them.
    ''' </summary>
    Dim _CompUnderTax As Boolean

    Public ReadOnly Property CompUnderTax() As Boolean
        Get
            Return _CompUnderTax
        End Get
    End Property
    Dim _TaxNumber As String
    Public ReadOnly Property TaxNumber() As String
        Get
            Return _TaxNumber
        End Get
    End Property
    Dim _TaxDate As Date
    Public ReadOnly Property TaxDate() As Date
        Get
            Return _TaxDate
        End Get
    End Property

    Dim _StartWorkDate As Date
    Public ReadOnly Property StartWorkDate() As Date
        Get
            Return _StartWorkDate
        End Get
    End Property

    Dim _ReportHeader As String
    Public ReadOnly Property ReportHeader() As String
        Get
            Return _ReportHeader
        End Get
    End Property

    Dim _ReportFooter As String
    Public ReadOnly Property ReportFooter() As String
        Get
            Return _ReportFooter
        End Get
    End Property

    ''' <summary>
    ''' Service percentage as a Double. No range or unit is enforced here.
    ''' </summary>
    Dim _ServicePercent As Double
    Public ReadOnly Property ServicePercent() As Double
        Get

            Return _ServicePercent
        End Get
    End Property

    Dim _MantinanceDate As Date

    Public ReadOnly Property MantinanceDate As Date

        Get

            Return _MantinanceDate
        End Get
    End Property

#End Region

#Region "Constructors"

    Public Sub New(ByVal ID As Integer, ByVal AName As String, ByVal EName As String, ByVal ShortName As String,
                   ByVal Address As String, ByVal Phone As String, ByVal Fax As String,
                   ByVal WebSite As String, ByVal EMail As String, ByVal CompLogo As Object, ByVal UnderTax As Boolean,
                   ByVal TaxNumber As String, ByVal TaxDate As Date, ByVal StartWorkDate As Date, ByVal ReportHeader As String,
                   ByVal ReportFooter As String, ByVal ServicePercent As Double, ByVal MantinanceDate As Date, ByVal CompanyNote As String,
                   ByVal BranchNote As String, ByVal IncomeSourceSeq As String)

        _CompID = ID
        _CompAName = AName
        _CompEName = EName
        _CompShortName = ShortName
        _CompAddress = Address
        _CompPhone = Phone
        _CompFax = Fax
        _CompWebSite = WebSite
        _CompEMail = EMail
        _CompLogo = CompLogo
        _CompUnderTax = UnderTax
        _TaxNumber = TaxNumber
        _TaxDate = TaxDate
        _StartWorkDate = StartWorkDate
        _ReportHeader = ReportHeader
        _ReportFooter = ReportFooter
        _ServicePercent = ServicePercent
        _MantinanceDate = MantinanceDate
        _CompanyNote = CompanyNote
        _BranchNote = BranchNote
        _IncomeSourceSeq = IncomeSourceSeq

    End Sub

#End Region

#Region "Class Methods"
    ''' <summary>
    ''' These three fields have no properties, so CompanyNote, BranchNote and IncomeSourceSeq can be
    ''' set only through the constructor and are read only by SaveCompany.
    ''' </summary>
    Dim _CompanyNote As String

    Dim _BranchNote As String
    Dim _IncomeSourceSeq As String
    ''' <summary>
    ''' Argument order must match AddCompany exactly. Many neighbours share a type, such as the run
    ''' of strings from names to e-mail, or TaxDate and StartWorkDate, so a swap would compile and
    ''' store wrong data.
    ''' </summary>
    Public Function SaveCompany()

        Return AddCompany(_CompID, _CompAName, _CompEName, _CompShortName, _CompAddress, _CompPhone,
                          _CompFax, _CompWebSite, _CompEMail, _CompLogo, _CompUnderTax, _TaxNumber,
                          _TaxDate, _StartWorkDate, _ReportHeader, _ReportFooter, _ServicePercent,
                          _MantinanceDate, _CompanyNote, _BranchNote, _IncomeSourceSeq)

    End Function

    ''' <summary>
    ''' Takes the same twenty-one values in the constructor's order and forwards them to
    ''' UpdateCompany. The company is identified by compID, and the result is returned as Object.
    ''' </summary>
    Public Shared Function ModifyCompany(ByVal compID As Integer, ByVal compAName As String, ByVal compeName As String,
                                         ByVal compShortName As String, ByVal compAddress As String, ByVal compPhone As String,
                                         ByVal compFax As String, ByVal compWebSite As String, ByVal compEMail As String,
                                         ByVal compLogo As Object, ByVal compUnderTax As Boolean, ByVal compTaxNumber As String,
                                         ByVal taxDate As Date, ByVal startWorkDate As Date, ByVal reportHeader As String,
                                         ByVal reportFooter As String, ByVal ServicePercent As Double, ByVal MantinanceDate As Date, ByVal CompanyNote As String,
                                         ByVal BranchNote As String, ByVal IncomeSourceSeq As String)

        Return UpdateCompany(compID, compAName, compeName, compShortName, compAddress, compPhone,
                             compFax, compWebSite, compEMail, compLogo, compUnderTax, compTaxNumber,
                             taxDate, startWorkDate, reportHeader, reportFooter, ServicePercent, MantinanceDate, CompanyNote,
                             BranchNote, IncomeSourceSeq)

    End Function

    Public Shared Function RemoveCompany(ByVal compID As Integer)

        Return DeleteCompany(compID)

    End Function

    Public Shared Function GetCompanyInformations_ByID(ByVal compID As Integer) As DataSet

        Return SelectCompanyInformations_ByID(compID)

    End Function


    Public Shared Function GetAll_CompanyInformations() As DataSet

        Return SelectAll_CompanyInformations()

    End Function

    Public Shared Function GetLastSrl_Company() As Integer

        Return SelectLastSrl_Company()

    End Function

    ''' <summary>
    ''' The qualified call is required, because an unqualified bCompUnderTaxStatuse inside this
    ''' class would resolve to this method and recurse. No company ID is passed, so the data layer
    ''' decides which company's flag is read.
    ''' </summary>
    Public Shared Function bCompUnderTaxStatuse() As Boolean

        Return POSDataAccess.CompanyData.bCompUnderTaxStatuse

    End Function

    ''' <summary>
    ''' The call is qualified because this method shares the data-layer function's name and would
    ''' otherwise call itself. Only the date is passed, with no company ID.
    ''' </summary>
    Public Shared Function UpdateMantinanceDate(ByVal MantinanceDate As Date)

        Return POSDataAccess.CompanyData.UpdateMantinanceDate(MantinanceDate)

    End Function

    ''' <summary>
    ''' Returns a DataTable, unlike the DataSet-returning queries above. The call is qualified for
    ''' the same name clash.
    ''' </summary>
    Public Shared Function GetAll_Companies() As DataTable

        Return POSDataAccess.CompanyData.GetAll_Companies()

    End Function
#End Region

End Class
