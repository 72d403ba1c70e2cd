' Stand-in for Crystal Reports (CrystalDecisions), which can't be had here. It holds only the
' members that the program calls: a report document keeps its data source, and the viewer shows
' the rows of that source in a read-only grid. There are no .rpt layouts.

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component
        Friend DataSource As Object
        Public ReadOnly ReportDefinition As New ReportDefinition

        Public Sub SetDataSource(ByVal dataSource As Object)
            Me.DataSource = dataSource
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
        Public Overridable Property ResourceName As String
    End Class

    Public Class ReportDefinition
        Public ReadOnly Sections As New List(Of Section)
    End Class

    Public Class Section
    End Class

End Namespace

Namespace Global.CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As New TimeSpan(0, 10, 0)
    End Class

End Namespace

Namespace Global.CrystalDecisions.Shared

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

End Namespace

Namespace Global.CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits DataGrid
        Public Property ActiveViewIndex As Integer
        Private _reportSource As Object

        Public Sub New()
            [ReadOnly] = True
        End Sub

        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                If value Is Nothing Then DataSource = Nothing Else DataSource = CType(value, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource
            End Set
        End Property
    End Class

End Namespace
