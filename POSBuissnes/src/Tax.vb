' Holds one tax definition (number, two descriptions, percentage and active flag) and passes tax
' inserts, edits, deletes and lookups to TaxData. AddTax writes the fields set by the constructor;
' every other member is shared and takes the tax number where one is needed. None of these calls
' is scoped by company or branch.
Imports POSDataAccess
Public Class Tax
    Private _TaxVal As Double
    Private _TaxNo As Integer
    Private _TaxARDesc As String
    Private _TAXEnDesc As String
    Private _TAXPerc As Double
    Private _CBISActive As Boolean

    ''' <summary>
    ''' Declared Integer over a Double field, so a fractional value is rounded to even: 2.5 becomes
    ''' 2 and 3.5 becomes 4.
    ''' </summary>
    Public ReadOnly Property TaxValue() As Integer
        Get
            Return _TaxVal
        End Get
    End Property


    Public ReadOnly Property TaxNo() As Integer
        Get
            Return _TaxNo
        End Get
    End Property

    Public ReadOnly Property TaxARDesc() As String
        Get
            Return _TaxARDesc
        End Get
    End Property

    Public ReadOnly Property TAXEnDesc() As String
        Get
            Return _TAXEnDesc
        End Get
    End Property
    Public ReadOnly Property TAXPerc() As Double
        Get
            Return _TAXPerc
        End Get
    End Property
    Public ReadOnly Property CBISActive() As Boolean
        Get

            Return _CBISActive
        End Get
    End Property

    Public Sub New(ByVal TaxNo As Integer, ByVal TaxARDesc As String, ByVal TAXEnDesc As String, ByVal TAXPerc As Double, ByVal CBISActive As Boolean)
        _TaxNo = TaxNo
        _TaxARDesc = TaxARDesc
        _TAXEnDesc = TAXEnDesc
        _TAXPerc = TAXPerc
        _CBISActive = CBISActive
    End Sub

    Public Shared Function GetAll_TaxValue() As DataSet
        Return TaxData.SelectAll_TaxValues
    End Function

    Public Function AddTax()
        Return TaxData.AddTax(_TaxNo, _TaxARDesc, _TAXEnDesc, _TAXPerc, _CBISActive)
    End Function
    Public Shared Function ModifyTax(ByVal TaxNo As Integer, ByVal TaxARDesc As String, ByVal TAXEnDesc As String, ByVal TAXPerc As Double, ByVal CBISActive As Boolean)
        Return TaxData.UpdateTax(TaxNo, TaxARDesc, TAXEnDesc, TAXPerc, CBISActive)
    End Function

    ''' <summary>
    ''' Returns the Integer from TaxData.DeleteTax unchanged.
    ''' </summary>
    Public Shared Function RemoveTax(ByVal TaxNo As Integer) As Integer
        Return TaxData.DeleteTax(TaxNo)
    End Function

    Public Shared Function GetAll_TaxInformations() As DataTable
        Return TaxData.SelectAll_TaxInformations()
    End Function

    Public Shared Function GetTaxInformations_ByID(ByVal TaxNo As Integer) As DataTable
        Return TaxData.SelectTaxInformations_ByID(TaxNo)
    End Function
    Public Shared Function GetLastSrl_Tax() As Integer
        Return TaxData.SelectLastSrl_Tax()
    End Function

    ''' <summary>
    ''' Passes the tax number to TaxData's method of the same name; the two members after it do the
    ''' same.
    ''' </summary>
    Public Shared Function SelectUnitInformations_ID(ByVal TaxNo As Integer) As DataTable
        Return TaxData.SelectUnitInformations_ID(TaxNo)
    End Function
    Public Shared Function SelectUnitInformations_IDUnit(ByVal TaxNo As Integer) As DataTable
        Return TaxData.SelectUnitInformations_IDUnit(TaxNo)
    End Function
    Public Shared Function CheckUnitChild(ByVal TaxNo As Integer) As Integer
        Return TaxData.CheckUnitChild(TaxNo)
    End Function
End Class
