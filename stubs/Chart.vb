' Stand-in for the Dundas chart control (Dundas.Charting.WinControl), which can't be had here.
' It keeps what the designer sets without drawing it, holds the series and their points, and
' draws the title and one line "x: y" per point as text. No pie, legend or 3D.
Imports System.ComponentModel

Namespace Global.Dundas.Charting.WinControl

    Public Enum GradientType
        DiagonalLeft
    End Enum

    Public Enum ChartDashStyle
        Solid
    End Enum

    Public Enum BorderSkinStyle
        Emboss
    End Enum

    Public Enum ChartColorPalette
        None
    End Enum

    Public Enum ChartValueTypes
        [Double]
    End Enum

    Public Enum LightStyle
        Realistic
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public Property BackGradientEndColor As Color
        Public Property BackGradientType As GradientType
        Public Property BorderLineColor As Color
        Public Property BorderLineStyle As ChartDashStyle
        Public Property Palette As ChartColorPalette
        Public ReadOnly Property BorderSkin As New BorderSkin
        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Titles As New List(Of Title)
        Public ReadOnly Property Series As New SeriesCollection
        Public Property DataSource As Object

        Private _title As String

        Public Property Title As String
            Get
                Return _title
            End Get
            Set(ByVal value As String)
                _title = value
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' One point per row of the bound table, for each series whose members are set.
        Public Sub DataBind()
            ' This stub accepts only a DataTable here, unlike the library, which also binds other
            ' data sources.
            Dim table As DataTable = DataSource
            For Each s As Series In Series
                If s.ValueMemberX <> "" And s.ValueMembersY <> "" Then
                    s.Points.Clear()
                    For Each row As DataRow In table.Rows
                        s.Points.Add(New DataPoint(row(s.ValueMemberX), row(s.ValueMembersY)))
                    Next
                End If
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim lines As New List(Of String)
            If _title = "" And Titles.Count > 0 Then lines.Add(Titles(0).Text) Else lines.Add(_title)
            For Each s As Series In Series
                For Each p As DataPoint In s.Points
                    lines.Add(p.XValue & ": " & p.YValue)
                Next
            Next
            e.Graphics.DrawString(String.Join(vbCrLf, lines.ToArray()), Font, Brushes.Black, 4, 4)
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits List(Of Series)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Series
            Get
                Return Find(Function(s As Series) s.Name = name)
            End Get
        End Property
    End Class

    Public Class Series
        Public Property Name As String
        Public Property BorderColor As Color
        Public Property ShadowOffset As Integer
        Public Property ShowLabelAsValue As Boolean
        Public Property XValueType As ChartValueTypes
        Public Property YValueType As ChartValueTypes
        Public Property ChartType As String
        Public Property CustomAttributes As String
        Public Property ValueMemberX As String
        Public Property ValueMembersY As String
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class DataPointCollection
        Inherits List(Of DataPoint)

        ' One point per x value, with the matching value of the first y list.
        Public Sub DataBindXY(ByVal xValues As IEnumerable, ByVal ParamArray yValues() As IEnumerable)
            Clear()
            Dim y As IEnumerator = yValues(0).GetEnumerator()
            For Each x As Object In xValues
                y.MoveNext()
                Add(New DataPoint(x, y.Current))
            Next
        End Sub
    End Class

    Public Class DataPoint
        Public ReadOnly XValue As Object
        ''' <summary>
        ''' A point holds a single y value in this stub, while the library's point keeps an array of
        ''' y values (YValues) and a numeric XValue.
        ''' </summary>
        Public ReadOnly YValue As Double

        Public Sub New(ByVal xValue As Object, ByVal yValue As Object)
            Me.XValue = xValue
            Me.YValue = yValue
        End Sub
    End Class

    Public Class BorderSkin
        Public Property FrameBackColor As Color
        Public Property FrameBackGradientEndColor As Color
        Public Property PageColor As Color
        Public Property SkinStyle As BorderSkinStyle
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property BorderStyle As ChartDashStyle
        Public Property ShadowOffset As Integer
        Public ReadOnly Property Area3DStyle As New Area3DStyle
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisY2 As New Axis
    End Class

    Public Class Area3DStyle
        Public Property Enable3D As Boolean
        Public Property Light As LightStyle
    End Class

    Public Class Axis
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MinorGrid As New Grid
    End Class

    Public Class Grid
        Public Property LineColor As Color
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property ShadowOffset As Integer
    End Class

    Public Class Title
        Public Property Name As String
        Public Property Text As String
        Public Property Font As Font
    End Class

End Namespace
