' Binds the embedded DetailsOfInvoiceWhitoutTDSArabic.rpt layout to a typed ReportClass. It wraps
' the report in a Component whose ICachedReport members build a new copy on each request and
' return constant cache settings. The report has five sections and eight parameters, the most of
' any invoice report class here, each reached by fixed index into the loaded definition. The
' indexes must track the order saved in the .rpt, and every setter in the file ignores its value.
Option Strict Off
Option Explicit On

Imports CrystalDecisions
Imports CrystalDecisions.[Shared]
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel
''' <summary>
''' No state of its own; the section and parameter properties index straight into the definition
''' that the base class loads from the resource named below.
''' </summary>
Public Class DetailsOfInvoiceWhitoutTDSArabic
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "DetailsOfInvoiceWhitoutTDSArabic.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property


    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The manifest name is ResourceName with POSBuissnes. in front, and the two must stay
            ' in step with the embedded file.
            Return "POSBuissnes.DetailsOfInvoiceWhitoutTDSArabic.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Indexes 0 through 4 give Section1 through Section5 in the .rpt's own order; the
            ' attributes keep these out of the property grid and out of generated designer code.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_OrderNumber() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TaxNumber() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PointNumber() As IParameterField
        Get
            ' PointNumber at index 2 appears in no other report class here; DeliveryValue and
            ' TaxValueInGeneral follow at 3 and 4.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DeliveryValue() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TaxValueInGeneral() As IParameterField
        Get
            ' TaxValueInGeneral is index 4 here but 2 in DetailsOfInvoiceNU, so parameter numbers
            ' cannot be copied between the report classes.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TotalPoints() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ShowCopyRight() As IParameterField
        Get
            ' ShowCopyRight is index 6 here versus 4 in DetailsOfInvoiceNU; only the property name
            ' is the same across the report classes.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    <Browsable(False)> _
<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CountPoints() As IParameterField
        Get
            ' Index 7 is the highest read, so the .rpt must define eight or more parameters; with
            ' fewer, the failure comes only when this property is read.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
End Class

''' <summary>
''' report.bmp from the assembly that defines ExportOptions is used as the toolbox icon.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedDetailsOfInvoiceWhitoutTDSArabic
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Constructs a separate DetailsOfInvoiceWhitoutTDSArabic each time, so parameter values set on
    ''' one copy stay on that copy.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As DetailsOfInvoiceWhitoutTDSArabic = New DetailsOfInvoiceWhitoutTDSArabic
        ' Copies this component's Site across, which is Nothing when the component is unsited.
        rpt.Site = Me.Site

        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request is not consulted and Nothing is returned, so no custom cache key is built.
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Constant False, so this wrapper never requests shared database logon info.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Returns the library's default timeout; the empty setter drops any other span.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property


End Class
