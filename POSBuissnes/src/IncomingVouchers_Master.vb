' Carries one incoming voucher master record as ten values that are fixed in the constructor and
' readable only through properties. The instance methods Insert and Update pass all ten values, in
' constructor order, to POSDataAccess.IncomingVouchers_Master. The shared Search and Delete take
' only the master ID. Because nothing can be changed after construction, an update means building
' a new instance that holds every value, unchanged ones included.
Imports POSDataAccess

Public Class IncomingVouchers_Master

    ''' <summary>
    ''' Master record ID; Search and Delete key on this value alone.
    ''' </summary>
    Private _IncomVouch_M_ID As Integer
    Public ReadOnly Property IncomVouch_M_ID() As Integer
        Get
            Return _IncomVouch_M_ID
        End Get

    End Property
    ''' <summary>
    ''' Serial number kept separate from the ID; both are passed on insert and update.
    ''' </summary>
    Private _IncomVouch_M_Srl As Integer
    Public ReadOnly Property IncomVouch_M_Srl() As Integer
        Get
            Return _IncomVouch_M_Srl
        End Get

    End Property
    Private _Store_No As Integer
    Public ReadOnly Property Store_No() As Integer
        Get
            Return _Store_No
        End Get

    End Property
    Private _User_No As Integer
    Public ReadOnly Property User_No() As Integer
        Get
            Return _User_No
        End Get

    End Property
    Private _IncomVouch_Date As Date
    Public ReadOnly Property IncomVouch_Date() As Date
        Get
            Return _IncomVouch_Date
        End Get

    End Property
    Private _Notes As String
    Public ReadOnly Property Notes() As String
        Get
            Return _Notes
        End Get

    End Property
    Private _IncomVouch_InDate As Date
    Public ReadOnly Property IncomVouch_InDate() As String
        Get
            Return _IncomVouch_InDate
        End Get

    End Property
    ' تاريخ تسليم البضاعة
    Private _RequestDate As Date
    Public ReadOnly Property RequestDate() As String
        Get
            Return _RequestDate
        End Get

    End Property
    ''' <summary>
    ''' Integer number that is passed ninth to insert and update.
    ''' </summary>
    Private _CusvenNo As Integer

    Public ReadOnly Property CusvenNo() As String
        Get
            Return _CusvenNo
        End Get

    End Property
    ''' <summary>
    ''' Integer passed tenth, right after CusvenNo, to insert and update.
    ''' </summary>
    Private _IncomVouch_Cusven As Integer
    Public ReadOnly Property IncomVouch_Cusven() As String
        Get
            Return _IncomVouch_Cusven
        End Get

    End Property
    ''' <summary>
    ''' The parameters map one-to-one onto the fields, and the data calls below use this same
    ''' positional order, so any reordering must change both.
    ''' </summary>
    Public Sub New(ByVal IncomVouch_M_ID As Integer, ByVal IncomVouch_M_Srl As Integer, ByVal Store_No As Integer, ByVal User_No As Integer, ByVal IncomVouch_Date As Date, ByVal Notes As String, ByVal IncomVouch_InDate As Date, ByVal RequestDate As Date, ByVal CusvenNo As Integer, ByVal IncomVouch_Cusven As Integer)
        Me._IncomVouch_M_ID = IncomVouch_M_ID
        Me._IncomVouch_M_Srl = IncomVouch_M_Srl
        Me._Store_No = Store_No
        Me._User_No = User_No
        Me._IncomVouch_Date = IncomVouch_Date
        Me._Notes = Notes
        Me._IncomVouch_InDate = IncomVouch_InDate
        Me._RequestDate = RequestDate
        Me._CusvenNo = CusvenNo
        Me._IncomVouch_Cusven = IncomVouch_Cusven

    End Sub
    ''' <summary>
    ''' Add New Incoming Vouchers_master 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IncomingVouchers_Master_Insert()

        ' Positional call: the ten fields must line up with the data layer's insert signature,
        ' with the ID first and the two Cusven values last.
        POSDataAccess.IncomingVouchers_Master.IncomingVouchers_Master_Insert(Me._IncomVouch_M_ID, Me._IncomVouch_M_Srl, Me._Store_No, Me._User_No, Me._IncomVouch_Date, Me._Notes, Me._IncomVouch_InDate, Me._RequestDate, Me._CusvenNo, Me._IncomVouch_Cusven)

    End Function
    ''' <summary>
    ''' Update Incoming Vouchers_master 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IncomingVouchers_Master_Update()

        ' Sends the same ten values in the same order as insert, so a change needs a freshly
        ' constructed instance with all values filled in.
        POSDataAccess.IncomingVouchers_Master.IncomingVouchers_Master_Update(Me._IncomVouch_M_ID, Me._IncomVouch_M_Srl, Me._Store_No, Me._User_No, Me._IncomVouch_Date, Me._Notes, Me._IncomVouch_InDate, Me._RequestDate, Me._CusvenNo, Me._IncomVouch_Cusven)
    End Function

    ''' <summary>
    ''' Search Incoming Vouchers_master 
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function IncomingVouchers_Master_Search(ByVal IncomVouch_M_ID As Integer)
        ' Has no declared return type, so the search result comes back as Object and callers cast
        ' it.
        Return POSDataAccess.IncomingVouchers_Master.IncomingVouchers_Master_Search(IncomVouch_M_ID)

    End Function

    ''' <summary>
    ''' Delete Incoming Vouchers_master 
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function IncomingVouchers_Master_Delete(ByVal IncomVouch_M_ID As Integer)
        ' Shared and keyed only by the master ID, with no company or branch argument.
        POSDataAccess.IncomingVouchers_Master.IncomingVouchers_Master_Delete(IncomVouch_M_ID)
    End Function
End Class
