Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper over the TotalSalesByPaymentsType.rpt layout.
''' </summary>
Public Class TotalSalesByPaymentsType
    Inherits ReportClass

    ''' <summary>
    ''' Adds nothing to the ReportClass constructor; which layout is used depends only on the
    ''' resource names below.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The short name of the layout resource; assignments through the setter are thrown away.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "TotalSalesByPaymentsType.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Reports True whatever is assigned to it.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' POSBuissnes joined to the file name; this string must be edited if the .rpt is ever renamed.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "POSBuissnes.TotalSalesByPaymentsType.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property
End Class
