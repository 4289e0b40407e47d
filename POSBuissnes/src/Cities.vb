Imports POSDataAccess

''' <summary>
''' Same read-only pattern as ContractGroup: values are fixed at construction, and updates go
''' through the shared ModifyCities.
''' </summary>
Public Class Cities

    Private _CitiesID As Integer
    Private _CitiesAName As String
    Private _CitiesEName As String

    Public ReadOnly Property CitiesID() As Integer
        Get
            Return _CitiesID
        End Get
    End Property

    Public ReadOnly Property CitiesAName() As String
        Get
            Return _CitiesAName
        End Get
    End Property

    Public ReadOnly Property CitiesEName() As String
        Get
            Return _CitiesEName
        End Get
    End Property

    Public Sub New(ByVal ID As Integer, ByVal AName As String, ByVal EName As String)
        _CitiesID = ID
        _CitiesAName = AName
        _CitiesEName = EName
    End Sub

    ''' <summary>
    ''' This returns Object because no As clause is given. The ID comes from the caller, not from
    ''' this method.
    ''' </summary>
    Public Function SaveCities()
        ' Company and branch are read from PrintCrystalReport when this runs, not when the object
        ' is built, so an instance created under one branch saves into whichever branch is current
        ' at the time of saving.
        Return CitiesData.AddCities(_CitiesID, _CitiesAName, _CitiesEName, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' This works from the ID alone, without an instance. It returns Object because no As clause is
    ''' given. Like every call here, it is scoped by the current r_CompID and r_BranchID.
    ''' </summary>
    Public Shared Function ModifyCities(ByVal CitiesID As Integer, ByVal CitiesAName As String, ByVal CitiesEName As String)
        Return CitiesData.UpdateCities(CitiesID, CitiesAName, CitiesEName, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' This also returns Object. The row is matched by CitiesID within the current company and
    ''' branch only.
    ''' </summary>
    Public Shared Function RemoveCities(ByVal CitiesID As Integer)
        Return CitiesData.DeleteCities(CitiesID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' The data layer's DataSet is returned as is, and an empty or missing result is not checked
    ''' here.
    ''' </summary>
    Public Shared Function GetAll_CitiesInformations() As DataSet
        Return CitiesData.SelectAll_CitiesInformations(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetCitiesInformations_ByID(CitiesID As Integer) As DataSet
        Return CitiesData.SelectCitiesInformations_ByID(CitiesID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' The data layer's Integer is passed straight through with no increment, so any next-number
    ''' arithmetic is left to the caller.
    ''' </summary>
    Public Shared Function GetLastSrl_Cities() As Integer
        Return CitiesData.SelectLastSrl_Cities(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

End Class
