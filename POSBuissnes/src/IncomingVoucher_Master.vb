Imports POSDataAccess

''' <summary>
''' A smaller header class for incoming vouchers, backed by IncomingVoucher_MasterData rather than
''' POSDataAccess.IncomingVouchers_Master.
''' </summary>
Public Class IncomingVoucher_Master

#Region " Properties IncomingVouchers_master  "

    ''' <summary>
    ''' رقم تعريف 
    ''' </summary>
    ''' <value>int</value>
    ''' <returns>int</returns>
    ''' <remarks></remarks>
    Private _IncomVouchMID As Integer
    Public ReadOnly Property IncomVouchMID() As Integer
        Get
            Return _IncomVouchMID
        End Get
    End Property

    ''' <summary>
    ''' الرقم المتسلسل
    ''' </summary>
    ''' <value>int</value>
    ''' <returns>int</returns>
    ''' <remarks></remarks>
    Private _IncomVouchMSrl As Integer
    Public ReadOnly Property IncomVouchMSrl() As Integer
        Get
            Return _IncomVouchMSrl
        End Get
    End Property
    ''' <summary>
    '''   رقم المخزن
    ''' </summary>
    ''' <value>int</value>
    ''' <returns>int</returns>
    ''' <remarks></remarks>
    Private _StoreNo As Integer
    Public ReadOnly Property StoreNo() As Integer
        Get
            Return _StoreNo
        End Get
    End Property
    ''' <summary>
    ''' معرف المستخدم
    ''' </summary>
    ''' <value>int</value>
    ''' <returns>int</returns>
    ''' <remarks></remarks>
    Private _UserNo As Integer
    Public ReadOnly Property UserNo() As Integer
        Get
            Return _UserNo
        End Get
    End Property
    ''' <summary>
    ''' تاريخ اضافة سند الادخال
    ''' </summary>
    ''' <value>Date</value>
    ''' <returns>Date</returns>
    ''' <remarks></remarks>
    Private _IncomVouchDate As Date
    Public ReadOnly Property IncomVouchDate() As Date
        Get
            Return _IncomVouchDate
        End Get
    End Property
    ''' <summary>
    '''ملاحظات 
    ''' </summary>
    ''' <value>string</value>
    ''' <returns>string</returns>
    ''' <remarks></remarks>
    Private _Notes As String
    Public ReadOnly Property Notes() As String
        Get
            Return _Notes
        End Get
    End Property

#End Region

#Region " Contractor "
    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="MID"></param>
    ''' <param name="Srl"></param>
    ''' <param name="StoreNo"></param>
    ''' <param name="UserNo"></param>
    ''' <param name="MDate"></param>
    ''' <param name="Notes"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal MID As Integer, ByVal Srl As Integer, ByVal StoreNo As Integer, ByVal UserNo As Integer, ByVal MDate As Date, ByVal Notes As String)
        ' Every value is kept as given, but Save below does not send the ID.
        _IncomVouchMID = MID
        _IncomVouchMSrl = Srl
        _StoreNo = StoreNo
        _UserNo = UserNo
        _IncomVouchDate = MDate
        _Notes = Notes
    End Sub

#End Region

#Region " Save , Update and , Delete IncomingVouchers_Master "

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Public Function SaveIncomingVoucher_Master()
        ' The ID is not sent. Only serial, store, user, date and notes are inserted.
        Return IncomingVoucher_MasterData.AddIncomingVoucher_Master(_IncomVouchMSrl, _StoreNo, _UserNo, _IncomVouchDate, _Notes)
    End Function

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="incomVouchMID"></param>
    ''' <param name="storeID"></param>
    ''' <param name="userNo"></param>
    ''' <param name="incomVouchDate"></param>
    ''' <param name="notes"></param>
    ''' <remarks></remarks>
    Public Shared Function ModifyIncomingVoucher_Master(ByVal incomVouchMID As Integer, ByVal storeID As Integer, ByVal userNo As Integer, ByVal incomVouchDate As Date, ByVal notes As String)
        ' The serial is not among the arguments, so this call cannot change it.
        Return IncomingVoucher_MasterData.UpdateIncomingVoucher_Master(incomVouchMID, storeID, userNo, incomVouchDate, notes)
    End Function

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="IncomVouchMID"></param>
    ''' <remarks></remarks>
    Public Shared Function RemoveIncomingVoucher_Master(ByVal IncomVouchMID As Integer)
        ' Deletes the header by ID. Detail lines are not removed here.
        Return IncomingVoucher_MasterData.DeleteIncomingVoucher_Master(IncomVouchMID)
    End Function

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetLastSrl() As DataSet
        ' Returns a DataSet, not an Integer like the other GetLastSrl functions, so the caller
        ' reads the value out of it.
        Return IncomingVoucher_MasterData.GetLastSrl()
    End Function

#End Region

End Class
