' Shows statistics over the Shouru and Zhichu tables on a form with five charts, and only one
' chart is visible at a time. On load it sums both amount columns into three read-only text boxes
' and Chart1. Each of the three date pickers sums both tables for a day, the week before or the
' month before, and binds the two totals to its own chart. The two buttons pass a class-and-amount
' query to showchart5, which binds every returned row to Chart5. All queries go through the shared
' mydb field.
Imports System.Data.OleDb
Public Class Sstat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One database helper is shared by all handlers, and every query here goes through its
    ''' RunSelectSqlReTable, which returns the result as a DataTable.
    ''' </summary>
    Dim mydb As New DataBase

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Only Chart1 stays visible at start; the pickers and buttons later hide it and show their own
    ''' chart.
    ''' </summary>
    Private Sub Sstat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---显示第一个表---
        Chart2.Hide()
        Chart3.Hide()
        Chart4.Hide()
        Chart5.Hide()
        '----设置文本框只读-----
        Me.TextBox1.ReadOnly = True
        Me.TextBox2.ReadOnly = True
        Me.TextBox3.ReadOnly = True
        '-----查询总收入与总支出----
        Dim comSrsgl, comZcgl As Object
        comSrsgl = "select sum(Samount) from shouru"
        comZcgl = "select sum(Zamount) from zhichu"

        Dim RstSrsgl As New DataTable
        Dim RstZcgl As New DataTable
        RstSrsgl = mydb.RunSelectSqlReTable(comSrsgl)
        RstZcgl = mydb.RunSelectSqlReTable(comZcgl)
        ' A SUM over no rows still returns one row holding DBNull, so an empty table on either
        ' side ends the load with a message, leaving the text boxes blank and Chart1 unbound.
        If RstSrsgl.Rows(0)(0) Is DBNull.Value Or RstZcgl.Rows(0)(0) Is DBNull.Value Then
            MsgBox("没有收入或者支出记录！")
            Exit Sub
        End If
        Me.TextBox1.Text = "￥" & RstSrsgl.Rows(0)(0) & "元"
        Me.TextBox2.Text = "￥" & RstZcgl.Rows(0)(0) & "元"
        ' A negative balance, for example 300 in and 500 out giving -200, recolours the third box
        ' before its text is set.
        If (RstSrsgl.Rows(0)(0) - RstZcgl.Rows(0)(0)) < 0 Then
            Me.TextBox3.BackColor = Color.Chartreuse
            Me.TextBox3.ForeColor = Color.Red
        End If
        Me.TextBox3.Text = "￥" & RstSrsgl.Rows(0)(0) - RstZcgl.Rows(0)(0) & "元"

        Dim strNames(1) As String
        ' The two sums are converted to Double here, and their order matches strNames, so point 0
        ' is the Shouru total and point 1 the Zhichu total when DataBindXY pairs the names with
        ' the values.
        Dim dblValues() As Double = New Double() {RstSrsgl.Rows(0)(0), RstZcgl.Rows(0)(0)}

        strNames(0) = "总收入"
        strNames(1) = "总支出"
        '--绑定到Chart1---
        Chart1.Series("Series1").Points.DataBindXY(strNames, New System.Collections.IEnumerable() {dblValues})

    End Sub
    '---第二个表显示某日的收支状况
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Chart1.Hide()
        Chart3.Hide()
        Chart4.Hide()
        Chart5.Hide()
        Chart2.Show()
        Dim comSrsgl, comZcgl As Object
        ' The date is written in the current culture's short date format inside # delimiters, so
        ' only rows whose date field equals that day are summed.
        comSrsgl = "select sum(Samount) from Shouru where Sdata=#" & Me.DateTimePicker1.Value.ToShortDateString & "#"
        comZcgl = "select sum(Zamount) from Zhichu where Zdata=#" & Me.DateTimePicker1.Value.ToShortDateString & "#"

        Dim RstSrsgl As New DataTable
        Dim RstZcgl As New DataTable
        Try
            RstSrsgl = mydb.RunSelectSqlReTable(comSrsgl)
            RstZcgl = mydb.RunSelectSqlReTable(comZcgl)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        Dim vSrsgl As Double
        Dim vZcgl As Double
        ' A day with no rows gives DBNull, which is charted as 0 rather than dropped, so the chart
        ' always has both points.
        If RstSrsgl.Rows(0)(0) Is DBNull.Value Then
            vSrsgl = 0
        Else
            vSrsgl = RstSrsgl.Rows(0)(0)
        End If
        If RstZcgl.Rows(0)(0) Is DBNull.Value Then
            vZcgl = 0
        Else
            vZcgl = RstZcgl.Rows(0)(0)
        End If
        Dim strNames(1) As String
        Dim dblValues() As Double = New Double() {vSrsgl, vZcgl}
        strNames(0) = "收入"
        strNames(1) = "支出"
        '--绑定到Chart2---
        Chart2.Series("Series1").Points.DataBindXY(strNames, New System.Collections.IEnumerable() {dblValues})
        Chart2.Title = Me.DateTimePicker1.Value.ToShortDateString & " 收入与支出统计"
    End Sub
    '----第三个表显示选中日期前一周的状况
    Private Sub DateTimePicker2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        Chart1.Hide()
        Chart2.Hide()
        Chart4.Hide()
        Chart5.Hide()
        Chart3.Show()
        ' Passing through ToShortDateString drops the time of day, so datenow is midnight of the
        ' picked date.
        Dim datenow As Date = Me.DateTimePicker2.Value.ToShortDateString
        ' WeekOfYear with -1 steps back exactly seven days.
        Dim datelast As Date = DateAdd(DateInterval.WeekOfYear, -1, datenow)
        Dim comSrsgl, comZcgl As Object
        ' Both bounds are strict, so for date-only values and a picked day D the sum covers D-6
        ' through D-1, and neither D nor D-7 is included.
        comSrsgl = "select sum(Samount) from Shouru where Sdata>#" & datelast & "# and Sdata < #" & datenow & "#"
        comZcgl = "select sum(Zamount) from Zhichu where Zdata>#" & datelast & "# and Zdata < #" & datenow & "#"

        Dim RstSrsgl As New DataTable
        Dim RstZcgl As New DataTable
        Try
            RstSrsgl = mydb.RunSelectSqlReTable(comSrsgl)
            RstZcgl = mydb.RunSelectSqlReTable(comZcgl)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        Dim vSrsgl As Double
        Dim vZcgl As Double
        If RstSrsgl.Rows(0)(0) Is DBNull.Value Then
            vSrsgl = 0
        Else
            vSrsgl = RstSrsgl.Rows(0)(0)
        End If

        If RstZcgl.Rows(0)(0) Is DBNull.Value Then
            vZcgl = 0
        Else
            vZcgl = RstZcgl.Rows(0)(0)
        End If
        Dim strNames(1) As String
        Dim dblValues() As Double = New Double() {vSrsgl, vZcgl}
        strNames(0) = "收入"
        strNames(1) = "支出"
        '--绑定到Chart3---
        Chart3.Series("Series1").Points.DataBindXY(strNames, New System.Collections.IEnumerable() {dblValues})
        ' The title uses the two bound dates, formatted through the current culture's implicit
        ' Date-to-String conversion.
        Chart3.Title = datelast & "至" & datenow & " 收入与支出统计"
    End Sub
    '---第四个图标显示选中日期前一个月的状况
    Private Sub DateTimePicker3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker3.ValueChanged
        Chart1.Hide()
        Chart2.Hide()
        Chart3.Hide()
        Chart5.Hide()
        Chart4.Show()
        Dim datenow As Date = Me.DateTimePicker3.Value.ToShortDateString
        ' Stepping back one month keeps the day number where it exists and otherwise falls to that
        ' month's last day, so the 31st after a 30-day month gives the 30th.
        Dim datelast As Date = DateAdd(DateInterval.Month, -1, datenow)
        Dim comSrsgl, comZcgl As Object
        ' The bounds are strict as in the weekly chart, so both the picked day and the day one
        ' month earlier are left out.
        comSrsgl = "select sum(Samount) from Shouru where Sdata>#" & datelast & "# and Sdata < #" & datenow & "#"
        comZcgl = "select sum(Zamount) from Zhichu where Zdata>#" & datelast & "# and Zdata < #" & datenow & "#"

        Dim RstSrsgl As New DataTable
        Dim RstZcgl As New DataTable
        Try
            RstSrsgl = mydb.RunSelectSqlReTable(comSrsgl)
            RstZcgl = mydb.RunSelectSqlReTable(comZcgl)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        Dim vSrsgl As Double
        Dim vZcgl As Double
        ' Empty periods are charted as zero, as in the other pickers.
        If RstSrsgl.Rows(0)(0) Is DBNull.Value Then
            vSrsgl = 0
        Else
            vSrsgl = RstSrsgl.Rows(0)(0)
        End If
        If RstZcgl.Rows(0)(0) Is DBNull.Value Then
            vZcgl = 0
        Else
            vZcgl = RstZcgl.Rows(0)(0)
        End If
        Dim strNames(1) As String
        Dim dblValues() As Double = New Double() {vSrsgl, vZcgl}
        strNames(0) = "收入"
        strNames(1) = "支出"
        '--绑定到Chart4---
        Chart4.Series("Series1").Points.DataBindXY(strNames, New System.Collections.IEnumerable() {dblValues})
        Chart4.Title = datelast & "至" & datenow & " 收入与支出统计"
    End Sub

    ''' <summary>
    ''' The column names passed on must match the columns selected here, because showchart5 binds by
    ''' name.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim comSrsgl As Object
        comSrsgl = "select sclass,Samount from Shouru"
        showchart5(comSrsgl, "sclass", "samount", "收入分类分析")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim comZcgl As Object
        comZcgl = "select zclass,zamount from zhichu"
        showchart5(comZcgl, "zclass", "zamount", "支出分类分析")
    End Sub

    ''' <summary>
    ''' Binds each row of the result as one point of Chart5, with the label taken from column xval
    ''' and the value from column yval. The query does no grouping, so rows with the same class stay
    ''' separate points and are not summed.
    ''' </summary>
    Private Sub showchart5(ByVal strsql As String, ByVal xval As String, ByVal yval As String, ByVal mytitle As String)

        Chart1.Hide()
        Chart2.Hide()
        Chart3.Hide()
        Chart4.Hide()
        Chart5.Show()
        Dim myrst As New Data.DataTable
        ' A failing query is reported and leaves Chart5 shown with whatever data it held before.
        Try
            myrst = mydb.RunSelectSqlReTable(strsql)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        '---Chart5 的X 轴赋值

        Chart5.DataSource = myrst
        Chart5.Series("Series1").ValueMemberX = xval '分类
        Chart5.Series("Series1").ValueMembersY = yval
        ' DataBind runs after DataSource and both member names are set, so it builds the points
        ' from the new table and columns.
        Chart5.DataBind()
        Chart5.Title = mytitle
    End Sub
End Class
