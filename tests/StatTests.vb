Imports Dundas.Charting.WinControl

Public Class StatTests
    Inherits FreshDatabase

    ''' <summary>
    ''' Fixed reference day: every test row is dated a whole number of days before it, so each chart
    ''' has known contents.
    ''' </summary>
    Private ReadOnly D As New Date(2026, 4, 15)

    Private Sub Income(ByVal amount As Double, ByVal daysBefore As Integer)
        ' Stores the date as yyyy-MM-dd text, daysBefore days back from D, with the other columns
        ' fixed.
        Exec("insert into shouru (SRname, Sclass, Sdetail, Samount, Sdata) values ('i', '工资', '', ?, ?)", amount, D.AddDays(-daysBefore).ToString("yyyy-MM-dd"))
    End Sub

    Private Sub Expense(ByVal amount As Double, ByVal daysBefore As Integer)
        Exec("insert into zhichu (zname, zclass, zdetail, zamount, zdata) values ('z', '饮食', '', ?, ?)", amount, D.AddDays(-daysBefore).ToString("yyyy-MM-dd"))
    End Sub

    Private Function Points(ByVal chart As Chart) As String()
        ' Reads only Series1 and writes each point as X=Y in series order, so the assertions also
        ' check point order.
        Return chart.Series("Series1").Points.ConvertAll(Function(p) CStr(p.XValue) & "=" & p.YValue).ToArray()
    End Function

    <Fact>
    Public Sub TotalsDaysWeeksMonthsAndCategories()
        Income(100, 0) : Income(20, 3) : Income(10, 7) : Income(5, 20)
        Expense(30, 0) : Expense(7, 3) : Expense(500, 40)
        Dim f As New Sstat
        f.Show()
        ' 135 is 100+20+10+5 and 537 is 30+7+500, so the balance is 135-537 = -402.
        Assert.Equal({"￥135元", "￥537元", "￥-402元"}, {f.TextBox1.Text, f.TextBox2.Text, f.TextBox3.Text})
        Assert.Equal(Color.Red, f.TextBox3.ForeColor)
        Assert.Equal(Color.Chartreuse, f.TextBox3.BackColor)
        Assert.Equal({"总收入=135", "总支出=537"}, Points(f.Chart1))

        f.DateTimePicker1.Value = D
        Assert.Equal({"收入=100", "支出=30"}, Points(f.Chart2))
        Assert.Equal(D.ToShortDateString & " 收入与支出统计", f.Chart2.Title)
        ' The week and the month leave out the rows dated on their bounds.
        f.DateTimePicker2.Value = D
        ' Only the rows 3 days back fall inside the week, giving 20 and 7.
        Assert.Equal({"收入=20", "支出=7"}, Points(f.Chart3))
        Assert.Equal(CStr(D.AddDays(-7)) & "至" & CStr(D) & " 收入与支出统计", f.Chart3.Title)
        f.DateTimePicker3.Value = D
        ' A month back is 31 days here, so the incomes at 3, 7 and 20 days (20+10+5 = 35) remain,
        ' and the 500 expense at 40 days drops out.
        Assert.Equal({"收入=35", "支出=7"}, Points(f.Chart4))
        Assert.Equal(CStr(D.AddMonths(-1)) & "至" & CStr(D) & " 收入与支出统计", f.Chart4.Title)

        f.Button1.PerformClick()
        ' Rows of one category are not merged: each row is its own point, in insertion order.
        Assert.Equal({"工资=100", "工资=20", "工资=10", "工资=5"}, Points(f.Chart5))
        Assert.Equal("收入分类分析", f.Chart5.Title)
        f.Button2.PerformClick()
        Assert.Equal({"饮食=30", "饮食=7", "饮食=500"}, Points(f.Chart5))
        Assert.True(f.Chart5.Visible And Not f.Chart1.Visible)
    End Sub

    <Fact>
    Public Sub NoExpenseLeavesTotalsBlank()
        Income(100, 0)
        Dim f As New Sstat
        ' With income but no expense, showing the form raises exactly one message and leaves both
        ' the totals and the first chart empty.
        Assert.Equal({"没有收入或者支出记录！"}, New Dialogs(AddressOf f.Show).Messages)
        Assert.Equal("", f.TextBox1.Text)
        Assert.Empty(Points(f.Chart1))
    End Sub
End Class
