''' <summary>
''' Forwards unit-conversion operations to a POSDataAccess.UnitConvertionData object and adds no
''' logic of its own. Each method passes its arguments unchanged, in the same order, to the
''' data-access method of the same name and returns that method's result. All calls on one
''' UnitConvertion instance share the single data-access object held in its field, and this class
''' enforces no order of calls.
''' </summary>
Public Class UnitConvertion

    ''' <summary>
    ''' Created once for each UnitConvertion instance and reused by every method below.
    ''' </summary>
    Dim objUnitConvertion As New POSDataAccess.UnitConvertionData

    Public Function UnitConvertion_Insert(ConvertionID As Integer, Unit_ID As String, UnitQty As Double,
                                          Unit_ConvertionID As String, UnitQtyConvertion As Double) As Integer
        Return objUnitConvertion.UnitConvertion_Insert(ConvertionID, Unit_ID, UnitQty, Unit_ConvertionID, UnitQtyConvertion)
    End Function
    ''' <summary>
    ''' ConvertionID comes last here but first in UnitConvertion_Insert. Arguments are forwarded by
    ''' position, so callers must follow each method's own order.
    ''' </summary>
    Public Function UnitConvertion_Update(Unit_ID As String, UnitQty As Double, Unit_ConvertionID As String,
                                          UnitQtyConvertion As Double, ConvertionID As Integer)
        Return objUnitConvertion.UnitConvertion_Update(Unit_ID, UnitQty, Unit_ConvertionID, UnitQtyConvertion, ConvertionID)
    End Function
    Public Function selectUnitConvertion_ByID(Unit_ID As Integer)
        Return objUnitConvertion.selectUnitConvertion_ByID(Unit_ID)
    End Function

    Public Function UnitConvertion_Delete(Convertion_ID As Integer)
        Return objUnitConvertion.UnitConvertion_Delete(Convertion_ID)
    End Function
    Public Function GetMaxUnitConvertionNo() As Integer
        Return objUnitConvertion.GetMaxUnitConvertionNo()
    End Function
    Public Function selectUnitConvertion()
        Return objUnitConvertion.selectUnitConvertion()
    End Function
    Public Function selectUnitConvertion_ByUnitIDAndConvertionUnitID(Unit_ID As Integer, ConvertionUnitID As Integer)
        Return objUnitConvertion.selectUnitConvertion_ByUnitIDAndConvertionUnitID(Unit_ID, ConvertionUnitID)
    End Function
    Public Function selectUnitConvertion_ByConvertionID(Convertion_ID As Integer)
        Return objUnitConvertion.selectUnitConvertion_ByConvertionID(Convertion_ID)
    End Function

    Public Function selectUnitOuterConvertion()
        Return objUnitConvertion.selectUnitOuterConvertion()
    End Function
End Class
