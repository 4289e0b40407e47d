' Carries one material-balance setting to the MaterialBalanceSettings data layer: number, name,
' main and sub group, key prefix, export type, file path, weight, price and character count. An
' instance built with the ten-value constructor is written by MaterialBalanceSettings_Insert or
' MaterialBalanceSettings_Update. Search and delete are shared and work by setting number alone,
' with no company or branch.
Imports POSDataAccess.IncomingVouchers_Master
Public Class MaterialBalanceSettings

    Private _p1 As String
    Private _p2 As String
    Private _p3 As Integer
    Private _p4 As Integer
    Private _p5 As String
    Private _p6 As Integer
    Private _p7 As String
    Private _p8 As Boolean
    Private _p9 As Boolean
    Private _p10 As String
    Private _p11 As String
    Private _p12 As String

    ''' <summary>
    ''' Stores twelve positional values in private fields. The read-only properties below return the
    ''' fields set by the other constructor, so an instance built here leaves those at their
    ''' defaults.
    ''' </summary>
    Public Sub New(p1 As String, p2 As String, p3 As Integer, p4 As Integer, p5 As String, p6 As Integer, p7 As String, p8 As Boolean, p9 As Boolean, p10 As String, p11 As String, p12 As String)
        _p1 = p1
        _p2 = p2
        _p3 = p3
        _p4 = p4
        _p5 = p5
        _p6 = p6
        _p7 = p7
        _p8 = p8
        _p9 = p9
        _p10 = p10
        _p11 = p11
        _p12 = p12
    End Sub


    Private _SettingNo As Integer
    Public ReadOnly Property SettingNo() As Integer
        Get
            Return _SettingNo
        End Get
    End Property


    Private _SettingName As String
    Public ReadOnly Property SettingName() As String
        Get
            Return _SettingName
        End Get
    End Property
    Private _MainGroup As Integer
    Public ReadOnly Property MainGroup() As Integer
        Get
            Return _MainGroup
        End Get
    End Property

    Private _SubGroup As Integer
    Public ReadOnly Property SubGroup() As Integer
        Get
            Return _SubGroup
        End Get
    End Property
    Private _KeyPrfix As String
    Public ReadOnly Property KeyPrfix() As String
        Get
            Return _KeyPrfix
        End Get
    End Property
    Private _ExportType As Integer
    Public ReadOnly Property ExportType() As Integer
        Get
            Return _ExportType
        End Get
    End Property


    Private _FilePath As String
    Public ReadOnly Property FilePath() As String
        Get
            Return _FilePath
        End Get
    End Property


    ''' <summary>
    ''' Weight and price are Double, while the character count below is kept as a String.
    ''' </summary>
    Private _Waight As Double
    Public ReadOnly Property Waight() As Double
        Get
            Return _Waight
        End Get
    End Property
    Private _Price As Double
    Public ReadOnly Property Price() As Double
        Get
            Return _Price
        End Get
    End Property


    Private _PCharCount As String
    Public ReadOnly Property PCharCount() As String
        Get
            Return _PCharCount

        End Get
    End Property



    ''' <summary>
    ''' Fills the ten values that Insert and Update send. All of them are read-only afterwards, so
    ''' changing a setting needs a new instance.
    ''' </summary>
    Sub New(SettingNo As Integer, SettingName As String, MainGroup As Integer, SubGroup As Integer, KeyPrfix As String, _
                 ExportType As Integer, FilePath As String, Waight As Double, Price As Double, PCharCount As String)

        _SettingNo = SettingNo
        _SettingName = SettingName
        _MainGroup = MainGroup
        _SubGroup = SubGroup
        _KeyPrfix = KeyPrfix
        _ExportType = ExportType
        _FilePath = FilePath
        _Waight = Waight
        _Price = Price
        _PCharCount = PCharCount
    End Sub


    Public Function MaterialBalanceSettings_Insert()
        ' Sends the ten values in constructor order. Keep this order in step with the data layer's
        ' parameters whenever either side changes.
        POSDataAccess.MaterialBalanceSettings.MaterialBalanceSettings_Insert(_SettingNo, _SettingName, _MainGroup, _SubGroup, _KeyPrfix, _
                 _ExportType, _FilePath, _Waight, _Price, _PCharCount)
    End Function

    Public Function MaterialBalanceSettings_Update()
        ' Sends the same ten values as the insert, SettingNo first, taken from the same
        ' constructor.
        POSDataAccess.MaterialBalanceSettings.MaterialBalanceSettings_Update(_SettingNo, _SettingName, _MainGroup, _SubGroup, _KeyPrfix, _
                 _ExportType, _FilePath, _Waight, _Price, _PCharCount)
    End Function

    Public Shared Function MaterialBalanceSettings_Search(SettingNo As Integer)
        ' Shared. Since no return type is declared, it returns the data layer's result as Object.
        Return POSDataAccess.MaterialBalanceSettings.MaterialBalanceSettings_Search(SettingNo)
    End Function

    Public Shared Function MaterialBalanceSettings_Delete(SettingNo As Integer)
        ' Shared, and needs only the setting number.
        POSDataAccess.MaterialBalanceSettings.MaterialBalanceSettings_Delete(SettingNo)
    End Function
End Class
