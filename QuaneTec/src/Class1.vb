' Wraps a nested data holder for one disk's model, type and serial number. The outer class adds no
' members of its own, and the holder only stores whatever callers assign.
Imports System.Net.Http
Imports System.Security.Cryptography

Public Class Class1

#Region """HardDriveSerialNo"""
    ''' <summary>
    ''' Plain property bag with no validation; all three values start as Nothing until a caller sets
    ''' them.
    ''' </summary>
    Public Class HardDrive
        Private dsk_model As String
        Private dsk_type As String
        Private dsk_serialNo As String

        Public Sub New()
        End Sub

        Public Property Model() As String
            Get
                Return dsk_model
            End Get
            Set(ByVal value As String)
                dsk_model = value
            End Set
        End Property

        Public Property Type() As String
            Get
                Return dsk_type
            End Get
            Set(ByVal value As String)
                dsk_type = value
            End Set
        End Property

        Public Property serialNo() As String
            Get
                Return dsk_serialNo
            End Get
            Set(ByVal value As String)
                dsk_serialNo = value
            End Set
        End Property

    End Class
#End Region

End Class
