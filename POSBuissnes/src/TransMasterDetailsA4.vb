Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper over the TransMasterDetailsA4.rpt layout.
''' </summary>
Public Class TransMasterDetailsA4
    Inherits ReportClass

    ''' <summary>
    ''' Only runs the base constructor; the A4 version of the layout is selected by the resource
    ''' names below.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Fixed short name of the A4 layout; the setter drops assignments, so the value cannot drift.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "TransMasterDetailsA4.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns True in every case.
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
    ''' Namespace joined to the file name; it must match the .rpt exactly, including the A4 suffix.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "POSBuissnes.TransMasterDetailsA4.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property
End Class
