''' <summary>
''' Print-preview window: the constructor creates one instance of each of three typed reports, binds
''' the given table to the one whose ResourceName equals reportName, and hands that report to the
''' docked viewer.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    ''' <summary>
    ''' Shows the typed report whose ResourceName is reportName, bound to the given table.
    ''' </summary>
    Public Sub New(ByVal table As DataTable, ByVal reportName As String)
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        Dim report As CrystalDecisions.CrystalReports.Engine.ReportClass
        ' If no ResourceName matches, the viewer keeps the Nothing source that InitializeComponent
        ' set and the preview stays empty; if several matched, the last one in this array would be
        ' shown.
        For Each report In New CrystalDecisions.CrystalReports.Engine.ReportClass() {New meREPORTsDetail, New meREPORTzDetail, New REPORTsDetail}
            If report.ResourceName = reportName Then
                report.SetDataSource(table)
                CrystalReportViewer1.ReportSource = report
            End If
        Next
    End Sub

    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.SuspendLayout()
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.ReportSource = Nothing
        Me.CrystalReportViewer1.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(704, 509)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Name = "Form1"
        Me.Text = "打印预览"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
