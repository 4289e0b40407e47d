' Holds one set of values (store, main and sub category, tax value and unit) and passes them to
' the LastValuesData data layer. The constructor fills an instance once and SaveLastValues writes
' it. The shared methods update or read the stored set without an instance. Every call adds the
' company and branch from PrintCrystalReport.r_CompID and r_BranchID, so both must be set before
' any call.
Imports POSDataAccess.LastValuesData
Public Class LastValue

    Private _StoreID As Integer
    Private _MainCatID As Integer
    Private _SubCatID As Integer
    Private _TaxVal As Double
    Private _UnitID As Integer

    Public ReadOnly Property StoreID() As Integer
        Get
            Return _StoreID
        End Get
    End Property

    Public ReadOnly Property MainCatID() As Integer
        Get
            Return _MainCatID
        End Get
    End Property

    Public ReadOnly Property SubCatID() As Integer
        Get
            Return _SubCatID
        End Get
    End Property

    Public ReadOnly Property TaxVal() As Double
        Get
            Return _TaxVal
        End Get
    End Property

    Public ReadOnly Property UnitID() As Integer
        Get
            Return _UnitID
        End Get
    End Property


    Public Sub New(StoreID As Integer, MainCatID As Integer, SubCatID As Integer, TaxVal As Double, UnitID As Integer)
        _StoreID = StoreID
        _MainCatID = MainCatID
        _SubCatID = SubCatID
        _TaxVal = TaxVal
        _UnitID = UnitID

    End Sub

    Public Function SaveLastValues() As Integer
        ' Returns whatever SetLastValues returns. The values go in constructor order, followed by
        ' company and then branch.
        Return SetLastValues(_StoreID, _MainCatID, _SubCatID, _TaxVal, _UnitID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Shared, so it writes the given values with no instance. The result is the data layer's
    ''' return value, typed Object.
    ''' </summary>
    Public Shared Function ModifyLastValues(StoreNo As Integer, maincatNo As Integer, subcatNo As Integer, taxValue As Double, unitNo As Integer) As Object
        ModifyLastValues = UpdateValues(StoreNo, maincatNo, subcatNo, taxValue, unitNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function


    Public Shared Function GetLastValues() As DataSet
        Return POSDataAccess.LastValuesData.GetValues(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

End Class
