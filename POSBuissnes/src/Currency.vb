' Connects currency records to the data layer. An instance holds an ID, name, code and conversion
' value, and SaveCurrency inserts them, while shared methods update, delete and query. Lookups
' come in DataSet and DataTable forms whose names differ only by a trailing "s", so pick the one
' whose return type the caller expects.
Imports POSDataAccess.CurrencyData

Public Class Currency


#Region "Properity"

    Dim _CurID As Integer
    Public ReadOnly Property CurID() As Integer
        Get
            Return _CurID
        End Get
    End Property
    Dim _CurName As String
    Public ReadOnly Property CurName() As String
        Get
            Return _CurName
        End Get

    End Property
    Dim _CurCode As String
    Public ReadOnly Property CurCode() As String
        Get
            Return _CurCode
        End Get
    End Property
    ''' <summary>
    ''' Conversion value as a Double, stored exactly as passed; no sign or direction check is
    ''' applied here.
    ''' </summary>
    Dim _CurConVal As Double
    Public ReadOnly Property CurConVal() As Double
        Get
            Return _CurConVal
        End Get
    End Property

#End Region

#Region "Constructors"

    Public Sub New(ByVal ID As Integer, ByVal Name As String, ByVal Code As String, ByVal ConvVal As Double)

        _CurID = ID
        _CurName = Name
        _CurCode = Code
        _CurConVal = ConvVal

    End Sub

#End Region

#Region "Class Methods"

    Public Function SaveCurrency()

        Return AddCurrency(_CurID, _CurName, _CurCode, _CurConVal)

    End Function

    Public Shared Function ModifyCurrency(ByVal curID As Integer, ByVal curName As String, ByVal curCode As String,
                                          ByVal curConvVal As Double)

        Return UpdateCurrency(curID, curName, curCode, curConvVal)

    End Function

    Public Shared Function RemoveCurrency(ByVal curID As Integer)

        Return DeleteCurrency(curID)

    End Function

    Public Shared Function GetAll_CurrencyInformations() As DataSet

        Return SelectAll_CurrencyInformations()

    End Function

    Public Shared Function GetCurrencyInformations_ByID(ByVal curID As Integer) As DataSet

        Return SelectCurrencyInformations_ByID(curID)

    End Function

    Public Shared Function GetLastSrl_Currency() As Integer

        Return SelectLastSrl_Currency()

    End Function

    ''' <summary>
    ''' DataTable counterpart of GetAll_CurrencyInformations. The two call separate data-layer
    ''' functions.
    ''' </summary>
    Public Shared Function GetAll_CurrencyInformation() As DataTable

        Return SelectAll_CurrencyInformation()

    End Function

    Public Shared Function GetCurrencyInformation_ByID(ByVal curID As Integer) As DataTable

        Return SelectCurrencyInformation_ByID(curID)

    End Function

    ''' <summary>
    ''' The call is qualified because this wrapper shares its name with the data-layer function and
    ''' would otherwise call itself.
    ''' </summary>
    Public Shared Function Select_Currency_CodeInformations() As DataSet

        Return POSDataAccess.CurrencyData.Select_Currency_CodeInformations()

    End Function

    ''' <summary>
    ''' Eleven denomination flags are forwarded by position: six dollar notes from 100 down to 1,
    ''' then five coins from 50 down to 1 cent, followed by type and CurrencyID. Mixing up two
    ''' Booleans would still compile and pass the wrong flag.
    ''' </summary>
    Public Shared Function CurrencyCategory(ByVal _100Dolar As Boolean, ByVal _50Dolar As Boolean, ByVal _20Dolar As Boolean, ByVal _10Dolar As Boolean,
                                         ByVal _5Dola As Boolean, ByVal _1Dolar As Boolean,
                                         ByVal _50c As Boolean, ByVal _25c As Boolean, ByVal _10c As Boolean,
                                         ByVal _5c As Boolean, ByVal _1c As Boolean, ByVal type As Integer, ByVal CurrencyID As Integer) As DataTable

        Return POSDataAccess.CurrencyData.CurrencyCategory(_100Dolar, _50Dolar, _20Dolar, _10Dolar,
                                         _5Dola, _1Dolar,
                                         _50c, _25c, _10c,
                                         _5c, _1c, type, CurrencyID)

    End Function

#End Region

End Class
