Imports System
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
''' <summary>
''' Report class bound to a Crystal Reports definition; its members only name the embedded report
''' file and expose sections of the loaded definition by position.
''' </summary>
Public Class REPORTsDetail
    Inherits ReportClass

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The getter always returns the fixed .rpt resource name that ReportClass uses to find the
    ''' report definition; the setter discards any value, so assigning it has no effect.
    ''' </summary>
    Public OverRides Property ResourceName() As String
        Get
            Return "REPORTsDetail.rpt"
        End Get
        Set(Value As String)
        ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) hides this property from the property grid, and the Hidden serialization
    ''' setting keeps the designer from writing it into generated code; the same pair sits on every
    ''' section property below.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are read by zero-based position, so Section1 is index 0 and Section5 is
            ' index 4; the report definition must hold at least five sections for all five getters
            ' to work.
            Return ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property

End Class
    ''' <summary>
    ''' Component wrapper implementing ICachedReport for REPORTsDetail, letting the Crystal report
    ''' cache build and keep instances of that report; every setting is fixed in code.
    ''' </summary>
    <ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
    Public Class CachedREPORTsDetail
        Inherits Component
        Implements ICachedReport

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Builds a fresh REPORTsDetail on each call and hands it the component's own Site, so a
        ''' report created from a designer-hosted component sits in the same container.
        ''' </summary>
        Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport

            Dim report As REPORTsDetail = New REPORTsDetail()

            report.Site = Site

            Return report

        End Function

        ''' <summary>
        ''' Returns Nothing whatever the request holds, so no key derived from the request is
        ''' supplied and the request argument is never read.
        ''' </summary>
        Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey

            Dim key As String = Nothing

            Return key

        End Function

        ''' <summary>
        ''' Always True; the setter ignores its value, so caching cannot be turned off through this
        ''' property.
        ''' </summary>
        Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
            Get
                Return True
            End Get
            Set(Value As Boolean)
                ' do nothing
            End Set
        End Property

        ''' <summary>
        ''' Always False, so database logon information is not offered for sharing between cached
        ''' instances; assignments are dropped.
        ''' </summary>
        Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
            Get
                Return False
            End Get
            Set(Value As Boolean)
                ' do nothing
            End Set
        End Property

        ''' <summary>
        ''' Reads the library's shared default timeout constant each time; a value written to the
        ''' setter is thrown away.
        ''' </summary>
        Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
            Get
                Return CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set(Value As TimeSpan)
                ' do nothing
            End Set
        End Property

    End Class
''' <summary>
''' Same shape as REPORTsDetail but tied to the meREPORTzDetail.rpt definition; the section
''' properties follow the same index mapping.
''' </summary>
Public Class meREPORTzDetail
    Inherits ReportClass

    Public Sub New()
    End Sub

    Public OverRides Property ResourceName() As String
        Get
            ' Fixed resource name; it differs from the next class's name by one letter, so check
            ' both when renaming or adding .rpt files.
            Return "meREPORTzDetail.rpt"
        End Get
        Set(Value As String)
        ' Do nothing
        End Set
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0 here too; Section2 to Section5 read indices 1 to 4 of this report's own
            ' definition, not the one loaded by REPORTsDetail.
            Return ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property

End Class
    ''' <summary>
    ''' Cache wrapper for meREPORTzDetail with the same fixed settings as CachedREPORTsDetail.
    ''' </summary>
    <ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
    Public Class CachedmeREPORTzDetail
        Inherits Component
        Implements ICachedReport

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each call returns a new meREPORTzDetail instance sharing this component's Site; nothing
        ''' is reused between calls.
        ''' </summary>
        Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport

            Dim report As meREPORTzDetail = New meREPORTzDetail()

            report.Site = Site

            Return report

        End Function

        ''' <summary>
        ''' No custom key is produced for any request.
        ''' </summary>
        Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey

            Dim key As String = Nothing

            Return key

        End Function

        Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
            Get
                Return True
            End Get
            Set(Value As Boolean)
                ' do nothing
            End Set
        End Property

        Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
            Get
                Return False
            End Get
            Set(Value As Boolean)
                ' do nothing
            End Set
        End Property

        ''' <summary>
        ''' Same default timeout as the other wrappers; giving this report its own timeout means
        ''' changing the getter, since setting the property does nothing.
        ''' </summary>
        Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
            Get
                Return CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set(Value As TimeSpan)
                ' do nothing
            End Set
        End Property

    End Class
''' <summary>
''' Third report class of the same form, bound to meREPORTsDetail.rpt.
''' </summary>
Public Class meREPORTsDetail
    Inherits ReportClass

    Public Sub New()
    End Sub

    Public OverRides Property ResourceName() As String
        Get
            ' The setter below discards assignments, so this name is the only one the report can
            ' load from.
            Return "meREPORTsDetail.rpt"
        End Get
        Set(Value As String)
        ' Do nothing
        End Set
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5 As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section5 reads index 4, the highest position any of these section properties relies
            ' on.
            Return ReportDefinition.Sections(4)
        End Get
    End Property

End Class
    ''' <summary>
    ''' Cache wrapper for meREPORTsDetail; like the other two it creates reports on demand and
    ''' reports fixed cache settings.
    ''' </summary>
    <ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
    Public Class CachedmeREPORTsDetail
        Inherits Component
        Implements ICachedReport

        Public Sub New()
        End Sub

        Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport

            ' Created with the parameterless constructor, which does no setup of its own.
            Dim report As meREPORTsDetail = New meREPORTsDetail()

            report.Site = Site

            Return report

        End Function

        Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey

            Dim key As String = Nothing

            Return key

        End Function

        ''' <summary>
        ''' Cacheable regardless of any assignment.
        ''' </summary>
        Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
            Get
                Return True
            End Get
            Set(Value As Boolean)
                ' do nothing
            End Set
        End Property

        ''' <summary>
        ''' Not shared, whatever is assigned.
        ''' </summary>
        Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
            Get
                Return False
            End Get
            Set(Value As Boolean)
                ' do nothing
            End Set
        End Property

        Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
            Get
                Return CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set(Value As TimeSpan)
                ' do nothing
            End Set
        End Property

    End Class
