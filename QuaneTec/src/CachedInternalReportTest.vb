' Wraps the InternalReportTest report for a report cache: each CreateReport call builds a fresh
' InternalReportTest document and hands it this component's Site, while the remaining members give
' fixed cache settings. The property getters return constants, so values assigned through their
' setters are dropped and never change what the cache reads.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel
Imports System.Drawing

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedInternalReportTest
    Inherits Component
    Implements ICachedReport

    Public Sub New()
    End Sub

#Region "NoDesigner"
#Region "ICachedReport Members"
    ''' <summary>
    ''' Every call returns a new document instance; copying Site lets the report reach the same
    ''' container services as this component.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As InternalReportTest = New InternalReportTest
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
#End Region
#End Region 'NoDesigner
End Class
