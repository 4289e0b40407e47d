' Binds the embedded layout DetailsOfInvoiceNU.rpt to a typed ReportClass. It adds a Component
' that implements ICachedReport by constructing a new report of that type on demand. The report
' exposes five sections and seven parameters, each fetched from the loaded definition by fixed
' index. The accessors therefore stay correct only while the .rpt keeps that order. Every setter
' in the file is empty, so neither the cache settings nor the resource names can be changed at run
' time.
Option Strict Off
Option Explicit On

Imports CrystalDecisions
Imports CrystalDecisions.[Shared]
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel
''' <summary>
''' Has no fields of its own; every accessor reads straight through ReportDefinition or
''' DataDefinition of the loaded layout.
''' </summary>
Public Class DetailsOfInvoiceNU
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "DetailsOfInvoiceNU.rpt"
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
            ' Must equal the manifest name of the embedded .rpt, which is ResourceName with the
            ' POSBuissnes. prefix; the two strings change together.
            Return "POSBuissnes.DetailsOfInvoiceNU.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' The generic names Section1 to Section5 map to indexes 0 to 4; the attributes hide them from
    ''' the property grid and from designer serialisation.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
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
            ' Positional lookup: index 0 is OrderNumber only while it stays the first parameter in
            ' the .rpt.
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
    Public ReadOnly Property Parameter_ShowCopyRight() As IParameterField
        Get
            ' ShowCopyRight is index 4 here, while the same index returns ShortNameOfTheNumbering
            ' in DetailsOfInvoiceArabicNUA4, so code that sets parameters by number instead of
            ' through these properties has to be written per report.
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
    Public ReadOnly Property Parameter_CountPoints() As IParameterField
        Get
            ' CountPoints at index 6 is the last lookup, so the .rpt needs at least seven
            ' parameters; with a shorter list, the lookup fails only when this property is read.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

End Class

''' <summary>
''' The toolbox icon is report.bmp, taken from the assembly of ExportOptions.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedDetailsOfInvoiceNU
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Returns a brand-new DetailsOfInvoiceNU on every call, so callers never share parameter state
    ''' through this factory.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As DetailsOfInvoiceNU = New DetailsOfInvoiceNU
        ' Hands over this component's Site, which is Nothing when the component is not sited.
        rpt.Site = Me.Site

        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' request is unused; returning Nothing means no custom cache key is produced for any
        ' request.
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Hard-coded True with an ignored setter, so caching cannot be switched off through
            ' this property.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Always the library's DEFAULT_TIMEOUT; the empty setter drops any other TimeSpan.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property


End Class
