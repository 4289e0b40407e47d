' Holds one unit with an ID and two descriptions, and passes unit inserts, edits, deletes and
' lookups to UnitData. SaveUnit writes the constructor's fields; the other members are shared.
' Three gift-voucher calls also live here, and they go to GiftVoucherData instead.
Imports POSDataAccess
Public Class Unit


    Private _UnitID As Integer
    Private _UnitADesc As String
    Private _UnitEDesc As String


    Public ReadOnly Property UnitID() As Integer
        Get
            Return _UnitID
        End Get
    End Property


    Public ReadOnly Property UnitADesc() As String
        Get
            Return _UnitADesc
        End Get
    End Property

    Public ReadOnly Property UnitEDesc() As String
        Get
            Return _UnitEDesc
        End Get
    End Property


    Public Sub New(ByVal ID As Integer, ByVal ADesc As String, ByVal EDesc As String)
        _UnitID = ID
        _UnitADesc = ADesc
        _UnitEDesc = EDesc
    End Sub

    Public Function SaveUnit()
        Return UnitData.AddUnit(_UnitID, _UnitADesc, _UnitEDesc)
    End Function
    Public Shared Function ModifyUnit(ByVal unitID As Integer, ByVal unitADesc As String, ByVal unitEDesc As String, ByVal isBase As Boolean)
        Return UnitData.UpdateUnit(unitID, unitADesc, unitEDesc)
    End Function

    ''' <summary>
    ''' Returns the Integer from UnitData.DeleteUnit unchanged.
    ''' </summary>
    Public Shared Function RemoveUnit(ByVal unitID As Integer) As Integer
        Return UnitData.DeleteUnit(unitID)
    End Function

    Public Shared Function GetAll_UnitInformations() As DataTable
        Return UnitData.SelectAll_UnitInformations()
    End Function
    Public Shared Function GetUnitInformations_ByID(ByVal UnitID As Integer) As DataTable
        Return UnitData.SelectUnitInformations_ByID(UnitID)
    End Function
    Public Shared Function GetLastSrl_Unit() As Integer
        Return UnitData.SelectLastSrl_Unit()
    End Function
    ''' <summary>
    ''' This member and the two after it call GiftVoucherData, not UnitData.
    ''' </summary>
    Public Shared Function GetLastSrl_Voucher() As Integer
        Return GiftVoucherData.SelectLastSrl_Voucher()
    End Function
    ''' <summary>
    ''' The barcode is untyped and passed through unchanged; the Boolean comes from GiftVoucherData.
    ''' </summary>
    Public Shared Function voucherBarcode_Validation(ByVal barcode) As Boolean
        Return GiftVoucherData.voucherBarcode_Validation(barcode)
    End Function
    Public Shared Function dtGetCustomerName_GiftVoucher() As DataTable
        Return GiftVoucherData.dtGetCustomerName_GiftVoucher
    End Function
    Public Shared Function SelectUnitInformations_ID(ByVal UnitID As Integer) As DataTable
        Return UnitData.SelectUnitInformations_ID(UnitID)
    End Function
    Public Shared Function SelectUnitInformations_IDUnit(ByVal UnitID As Integer) As DataTable
        Return UnitData.SelectUnitInformations_IDUnit(UnitID)
    End Function
    Public Shared Function CheckUnitChild(ByVal UnitID As Integer) As Integer
        Return UnitData.CheckUnitChild(UnitID)
    End Function
    ''' <summary>
    ''' Only the first description text is passed. No return type is declared, so the result comes
    ''' back as Object.
    ''' </summary>
    Public Shared Function AddUnitFromExcel(ByVal UnitADesc As String)
        Return UnitData.AddUnitFromExcel(UnitADesc)
    End Function
End Class
