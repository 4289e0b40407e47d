''' <summary>
''' A plain holder of one reservation record; no setter validates or converts its value, so callers
''' must check ranges and formats.
''' </summary>
Public Class clsTableReservation

    ''' <summary>
    ''' Defaults to 0 until set. The setter accepts any Integer, including 0 or negatives, so a
    ''' caller cannot tell a record whose id was never assigned from one that stores 0.
    ''' </summary>
    Private _R_ID As Integer
    Public Property R_ID() As Integer
        Get
            Return _R_ID
        End Get
        Set(ByVal value As Integer)
            _R_ID = value
        End Set
    End Property

    ''' <summary>
    ''' This and every other String backing field start as Nothing, so callers should handle Nothing
    ''' before calling string methods such as Trim or Length on the returned value.
    ''' </summary>
    Private _C_Name As String
    Public Property C_Name() As String
        Get
            Return _C_Name
        End Get
        Set(value As String)
            _C_Name = value
        End Set
    End Property

    Private _R_Name As String
    Public Property R_Name() As String
        Get
            Return _R_Name
        End Get
        Set(value As String)
            _R_Name = value
        End Set
    End Property

    ''' <summary>
    ''' Start and end times are kept as strings as given, so nothing here parses them or checks that
    ''' the end falls after the start.
    ''' </summary>
    Private _R_StartTime As String
    Public Property R_StartTime() As String
        Get
            Return _R_StartTime
        End Get
        Set(ByVal value As String)
            _R_StartTime = value
        End Set
    End Property

    Private _R_TableBarcode As String
    Public Property R_TableBarcode() As String
        Get
            Return _R_TableBarcode
        End Get
        Set(ByVal value As String)
            _R_TableBarcode = value
        End Set
    End Property

    ''' <summary>
    ''' R_IsAvailable and R_IsUsed are separate flags, and both start False. Nothing here keeps them
    ''' consistent with each other, so both can be True at once if callers set them that way.
    ''' </summary>
    Private _R_IsAvailable As Boolean
    Public Property R_IsAvailable() As Boolean
        Get
            Return _R_IsAvailable
        End Get
        Set(ByVal value As Boolean)
            _R_IsAvailable = value
        End Set
    End Property

    Private _R_IsUsed As Boolean
    Public Property R_IsUsed() As Boolean
        Get
            Return _R_IsUsed
        End Get
        Set(ByVal value As Boolean)
            _R_IsUsed = value
        End Set
    End Property

    Private _R_ImagePath As String
    Public Property R_ImagePath() As String
        Get
            Return _R_ImagePath
        End Get
        Set(ByVal value As String)
            _R_ImagePath = value
        End Set
    End Property

    ''' <summary>
    ''' Room and customer ids are nullable so that "none" can be held as Nothing rather than 0.
    ''' </summary>
    Private _R_RoomID As Nullable(Of Integer)
    ''' <summary>
    ''' Reads back as Nothing, with HasValue False, until it is assigned. Reading .Value without
    ''' checking HasValue first throws InvalidOperationException.
    ''' </summary>
    Public Property R_RoomID As Nullable(Of Integer)
        Get
            Return _R_RoomID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _R_RoomID = value
        End Set
    End Property

    Private _C_ID As Nullable(Of Integer)
    ''' <summary>
    ''' C_ID and C_Name are set independently, so a record can hold a name with no id, or an id with
    ''' no name.
    ''' </summary>
    Public Property C_ID As Nullable(Of Integer)
        Get
            Return _C_ID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            _C_ID = value
        End Set
    End Property

    ''' <summary>
    ''' This is a plain flag, and setting it changes nothing about how R_StartTime or R_EndTime are
    ''' stored or returned.
    ''' </summary>
    Private _R_IsPerHour As Boolean
    Public Property R_IsPerHour() As Boolean
        Get
            Return _R_IsPerHour
        End Get
        Set(ByVal value As Boolean)
            _R_IsPerHour = value
        End Set
    End Property

    Private _R_EndTime As String
    Public Property R_EndTime() As String
        Get
            Return _R_EndTime
        End Get
        Set(ByVal value As String)
            _R_EndTime = value
        End Set
    End Property

    ''' <summary>
    ''' The flag and the two code strings below are stored separately, so setting it True does not
    ''' require either code to be present.
    ''' </summary>
    Private _R_IsConnectedToPort As Boolean
    Public Property R_IsConnectedToPort() As Boolean
        Get
            Return _R_IsConnectedToPort
        End Get
        Set(ByVal value As Boolean)
            _R_IsConnectedToPort = value
        End Set
    End Property

    Private _R_CodeOpenTable As String
    Public Property R_CodeOpenTable() As String
        Get
            Return _R_CodeOpenTable
        End Get
        Set(ByVal value As String)
            _R_CodeOpenTable = value
        End Set
    End Property

    Private _R_CodeCloseTable As String
    Public Property R_CodeCloseTable() As String
        Get
            Return _R_CodeCloseTable
        End Get
        Set(ByVal value As String)
            _R_CodeCloseTable = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a String, so a value such as "07" keeps its leading zero and non-numeric text is
    ''' accepted. It is not linked to R_TableBarcode.
    ''' </summary>
    Private _R_TableNumber As String
    Public Property R_TableNumber() As String
        Get
            Return _R_TableNumber
        End Get
        Set(ByVal value As String)
            _R_TableNumber = value
        End Set
    End Property


End Class
