' Holds a customer's point card number and point amounts, and applies balance changes to the
' stored record through the POSBuissnes SysPoints calls. Addation_Points and Subtract_Points work
' from the CurrentPointsValue the caller has set, while Give_Points first reloads it from storage.
' Each one writes its result to TotalOfPoints before saving, so that property shows the last
' computed balance.
Imports POSBuissnes

Public Class ClsSysPoints
    Private _NewPointsValue As Decimal
    Private _CurrentPointsValue As Decimal
    Private _TotalOfPoints As Decimal
    Private _ReturnPointsValue As Decimal
    Private _PointCardNo As String

    Public Property NewPointsValue() As Decimal
        Get
            Return _NewPointsValue
        End Get
        Set(ByVal value As Decimal
        )
            _NewPointsValue = value
        End Set
    End Property
    Public Property CurrentPointsValue() As Decimal
        Get
            Return _CurrentPointsValue
        End Get
        Set(ByVal value As Decimal
        )
            _CurrentPointsValue = value
        End Set
    End Property
    Public Property TotalOfPoints() As Decimal
        Get
            Return _TotalOfPoints
        End Get
        Set(ByVal value As Decimal)
            _TotalOfPoints = value
        End Set
    End Property
    Public Property ReturnPointsValue() As Decimal
        Get
            Return _ReturnPointsValue
        End Get
        Set(ByVal value As Decimal)
            _ReturnPointsValue = value
        End Set
    End Property
    Public Property PointCardNo() As String
        Get
            Return _PointCardNo
        End Get
        Set(ByVal value As String)
            _PointCardNo = value
        End Set
    End Property


    ''' <summary>
    ''' Reads the stored balance for the card number currently set, so the card number must be
    ''' assigned first.
    ''' </summary>
    Public Function Get_PointsValue() As Decimal
        Dim result As Decimal = 0
        result = POSBuissnes.SysPoints.Get_PointsValue(_PointCardNo)

        Return result
    End Function
    Public Function Addation_Points() As Boolean
        Dim result As Boolean = False
        Dim IsCustomerHasPoints As Boolean = False

        ' Example: current 120 and return 30 give a total of 150.
        _TotalOfPoints = _CurrentPointsValue + _ReturnPointsValue
        IsCustomerHasPoints = POSBuissnes.SysPoints.IsCustomerhasPoints(_PointCardNo)
        ' Only an existing record is updated; without one nothing is written and False is
        ' returned.
        If IsCustomerHasPoints = True Then
            result = POSBuissnes.SysPoints.Update_PointsForCustomer(_PointCardNo, _TotalOfPoints)
        Else
            result = False
        End If
        Return result
    End Function
    ''' <summary>
    ''' Declared without a return type, so it returns the Boolean boxed as Object.
    ''' </summary>
    Public Function Subtract_Points()
        Dim result As Boolean = False
        Dim IsCustomerHasPoints As Boolean = False

        ' Example: current 120 and return 30 leave 90; no check here stops the total from going
        ' below zero.
        _TotalOfPoints = _CurrentPointsValue - _ReturnPointsValue
        IsCustomerHasPoints = POSBuissnes.SysPoints.IsCustomerhasPoints(_PointCardNo)
        If IsCustomerHasPoints = True Then
            result = POSBuissnes.SysPoints.Update_PointsForCustomer(_PointCardNo, _TotalOfPoints)
        Else
            result = False
        End If
        Return result
    End Function
    Public Function Give_Points() As Boolean
        Dim result As Boolean = False
        Dim IsCustomerHasPoints As Boolean = False

        ' The caller's CurrentPointsValue is replaced by the stored one, so only NewPointsValue
        ' affects the sum.
        _CurrentPointsValue = Get_PointsValue()
        _TotalOfPoints = Calculation_Points()

        IsCustomerHasPoints = POSBuissnes.SysPoints.IsCustomerhasPoints(_PointCardNo)
        If IsCustomerHasPoints = True Then
            result = POSBuissnes.SysPoints.Update_PointsForCustomer(_PointCardNo, _TotalOfPoints)
        Else
            ' A card with no record gets a new one here, unlike in the add and subtract paths.
            result = POSBuissnes.SysPoints.Insert_PointsForCustomer(_PointCardNo, _TotalOfPoints)
        End If

        Return result
    End Function
    Public Function Calculation_Points() As Decimal
        Dim result As Decimal = 0

        ' Example: a stored 50 plus new 10 gives 60.
        result = _CurrentPointsValue + _NewPointsValue

        Return result
    End Function

End Class
