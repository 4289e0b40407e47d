Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper over the DeliveryCrystalReportsWithCustomerName.rpt layout.
''' </summary>
Public Class DeliveryCrystalReportsWithCustomerName
    Inherits ReportClass

    ''' <summary>
    ''' Construction only calls the base class, and the layout is named by the properties below, not
    ''' by any argument.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' This is the file name of the layout, and because the setter is empty, assigning another name
    ''' leaves this report unchanged.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "DeliveryCrystalReportsWithCustomerName.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' This always reads True, and writes to it are ignored.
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
    ''' This is the fully qualified resource name: POSBuissnes followed by the file name, matching
    ''' the embedded .rpt.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "POSBuissnes.DeliveryCrystalReportsWithCustomerName.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property
End Class
