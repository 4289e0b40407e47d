Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper over the SalesManAll.rpt layout.
''' </summary>
Public Class SalesManAll
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' ResourceName is fixed: its setter discards the value, so reads always return this literal.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "SalesManAll.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' True on every read.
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
    ''' The prefixed twin of ResourceName. Change both when the .rpt file name changes, since
    ''' assignment cannot override either.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "POSBuissnes.SalesManAll.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property
End Class
