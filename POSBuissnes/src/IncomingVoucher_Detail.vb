Imports POSDataAccess

''' <summary>
''' One line of an incoming voucher: product, quantity, unit price, line total and expiry date, all
''' fixed at construction.
''' </summary>
Public Class IncomingVoucher_Detail

#Region " Properties IncomingVouchers Detail  "


    ''' <summary>
    ''' رقم تعريف 
    ''' </summary>
    ''' <value>int</value>
    ''' <returns>int</returns>
    ''' <remarks></remarks>
    Private _IncomVouchDID As Integer
    Public ReadOnly Property IncomVouchDID() As Integer
        Get
            Return _IncomVouchDID
        End Get
    End Property

    ''' <summary>
    ''' الرقم المتسلسل
    ''' </summary>
    ''' <value>int</value>
    ''' <returns>int</returns>
    ''' <remarks></remarks>
    Private _IncomVouchMNo As Integer
    Public ReadOnly Property IncomVouchMNo() As Integer
        Get
            Return _IncomVouchMNo
        End Get
    End Property
    ''' <summary>
    '''   رقم المنتج
    ''' </summary>
    ''' <value>int</value>
    ''' <returns>int</returns>
    ''' <remarks></remarks>
    Private _ProductNo As Integer
    Public ReadOnly Property ProductNo() As Integer
        Get
            Return _ProductNo
        End Get
    End Property
    ''' <summary>
    ''' الكمية
    ''' </summary>
    ''' <value>double</value>
    ''' <returns>double</returns>
    ''' <remarks></remarks>
    Private _ProductQty As Double
    Public ReadOnly Property ProductQty() As Double
        Get
            Return _ProductQty
        End Get
    End Property
    ''' <summary>
    '''  سعر المنتج
    ''' </summary>
    ''' <value>double</value>
    ''' <returns>double</returns>
    ''' <remarks></remarks>
    Private _ProductPrice As Double
    Public ReadOnly Property ProductPrice() As Double
        Get
            Return _ProductPrice
        End Get
    End Property
    ''' <summary>
    ''' السعر الاجمالي
    ''' </summary>
    ''' <value>double</value>
    ''' <returns>double</returns>
    ''' <remarks></remarks>
    Private _ProductTotalPrice As Double
    Public ReadOnly Property ProductTotalPrice() As Double
        Get
            Return _ProductTotalPrice
        End Get
    End Property
    ''' <summary>
    ''' تاريخ الانتهاء
    ''' </summary>
    ''' <value>Date</value>
    ''' <returns>Date</returns>
    ''' <remarks></remarks>
    Private _ProductExpDate As Date
    Public ReadOnly Property ProductExpDate() As Date
        Get
            Return _ProductExpDate
        End Get
    End Property

#End Region

#Region " Contractor "
    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="DID"></param>
    ''' <param name="MID"></param>
    ''' <param name="No"></param>
    ''' <param name="Qty"></param>
    ''' <param name="Price"></param>
    ''' <param name="ExpDate"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal DID As Integer, ByVal MID As Integer, ByVal No As Integer, ByVal Qty As Double, ByVal Price As Double, ByVal TotalPrice As Double, ByVal ExpDate As Date)

        _IncomVouchDID = DID
        _IncomVouchMNo = MID
        _ProductNo = No
        _ProductQty = Qty
        _ProductPrice = Price
        ' The total is stored as given and is not derived here from Qty and Price. A caller
        ' entering 3 at 2.50 must pass 7.50 itself.
        _ProductTotalPrice = TotalPrice
        _ProductExpDate = ExpDate
    End Sub

#End Region

#Region " Save , Update and , Delete IncomingVouchers_Master "

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Public Function SaveIncomingVoucher_Detail()
        ' The detail ID is not sent on insert. Only the master number and the product fields are.
        Return IncomingVoucher_DetailData.AddIncomingVoucher_Detail(_IncomVouchMNo, _ProductNo, _ProductQty, _ProductPrice, _ProductTotalPrice, _ProductExpDate)
    End Function

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="incomVouchDID"></param>
    ''' <param name="incomVouchMNo"></param>
    ''' <param name="productNo"></param>
    ''' <param name="productQty"></param>
    ''' <param name="productPrice"></param>
    ''' <param name="productExpDate"></param>
    ''' <remarks></remarks>
    Public Shared Function ModifyIncomingVoucher_Detail(ByVal incomVouchDID As Integer, ByVal incomVouchMNo As Integer, ByVal productNo As Integer, ByVal productQty As Double, ByVal productPrice As Double, ByVal productTotalPrice As Double, ByVal productExpDate As Date)
        ' Every field is replaced, keyed by incomVouchDID, and the quantity keeps any fraction
        ' here.
        Return IncomingVoucher_DetailData.UpdateIncomingVoucher_Detail(incomVouchDID, incomVouchMNo, productNo, productQty, productPrice, productTotalPrice, productExpDate)
    End Function

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="incomVouchDID"></param>
    ''' <remarks></remarks>
    Public Shared Function RemoveIncomingVoucher_Detail(ByVal incomVouchDID As Integer)
        ' Removes one line by its ID. The master row is not touched here.
        Return IncomingVoucher_DetailData.DeleteIncomingVoucher_Detail(incomVouchDID)
    End Function


#End Region

End Class
