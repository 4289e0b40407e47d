' Defines a container class with a nested HardDrive type, a plain record of a disk's model, type
' and serial number.
Imports System.Management

Public Class Class1

    ''' <summary>
    ''' Each property reads and writes its private string with no validation, so unset values stay
    ''' Nothing.
    ''' </summary>
    Public Class HardDrive

        Private dsk_model As String
        Private dsk_type As String
        Private dsk_serialNo As String

        Public Property Model() As String

            Get

                Return dsk_model

            End Get
            Set(ByVal Value As String)

                dsk_model = Value

            End Set

        End Property
        Public Property Type() As String

            Get

                Return dsk_type

            End Get
            Set(ByVal Value As String)

                dsk_type = Value

            End Set

        End Property
        Public Property serialNo() As String

            Get

                Return dsk_serialNo

            End Get
            Set(ByVal Value As String)

                dsk_serialNo = Value

            End Set

        End Property

    End Class

  

End Class
