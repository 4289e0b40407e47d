' Wraps the embedded Crystal Reports layout DetailsOfInvoiceArabicNUA4.rpt in a typed ReportClass.
' It also adds a Component that hands fresh instances of that report to Crystal's cached-report
' machinery through ICachedReport. The report class keeps no state of its own: it reaches six
' sections and seven parameters by fixed position in the loaded definition. Each index must
' therefore track the order saved in the .rpt. Every writable property in the file discards the
' value assigned to it.
Option Strict Off
Option Explicit On

Imports CrystalDecisions
Imports CrystalDecisions.[Shared]
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel
Public Class DetailsOfInvoiceArabicNUA4
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "DetailsOfInvoiceArabicNUA4.rpt"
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
            ' Equals ResourceName with POSBuissnes. in front, the manifest name of the embedded
            ' .rpt, so renaming the file means changing both strings together.
            Return "POSBuissnes.DetailsOfInvoiceArabicNUA4.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) keeps this out of the property grid, and Hidden stops the designer from
    ''' writing it into generated code; every section and parameter accessor carries the same pair.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are fetched by position, not by name: indexes 0 to 5 back the six section
            ' properties in declaration order, so adding or moving a section in the .rpt shifts
            ' which Section object each property returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_OrderNumber() As IParameterField
        Get
            ' Parameter lookups are positional too, so whatever the .rpt lists first is what
            ' Parameter_OrderNumber returns, and a value set through it lands on that field.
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
    Public ReadOnly Property Parameter_TaxValueInGeneral() As IParameterField
        Get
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
    Public ReadOnly Property Parameter_ShortNameOfTheNumbering() As IParameterField
        Get
            ' Index 4 holds ShortNameOfTheNumbering, which none of the other invoice report
            ' classes expose, so TotalPoints ends at index 6 here but at 4 in
            ' DetailsOfInvoiceNUA4.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ShowCopyRight() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    <Browsable(False)> _
<DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TotalPoints() As IParameterField
        Get
            ' The highest index read, so the .rpt needs at least seven parameters; with fewer, the
            ' lookup fails only when this property is read, not when the report is created.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
End Class

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedDetailsOfInvoiceArabicNUA4
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Builds a new DetailsOfInvoiceArabicNUA4 on each call instead of reusing one, so parameter
    ''' values set on one returned report never reach another.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As DetailsOfInvoiceArabicNUA4 = New DetailsOfInvoiceArabicNUA4
        ' Passes this component's Site on to the report so both share one container context; when
        ' the component is unsited this is Nothing.
        rpt.Site = Me.Site

        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request argument is never read and the key is always Nothing, so this wrapper
        ' supplies no per-request cache key.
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
            ' Always reports False, so this wrapper never asks for database logon info to be
            ' shared.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default constant rather than a report-specific span.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property


End Class
