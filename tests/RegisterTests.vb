' Sdetail (income, shouru) and Zdetail (expenses, zhichu) are driven alike through their toolbars.
Public Class RegisterTests
    Inherits FreshDatabase

    Private Function Open(ByVal name As String) As Form
        ' The CType gives If a common type, Form, for both branches.
        Dim f As Form = If(name = "Sdetail", New Sdetail, CType(New Zdetail, Form))
        f.Show()
        Return f
    End Function

    Private Sub Fill(ByVal f As Form, ByVal name As String, ByVal note As String, ByVal amount As String)
        Field(Of TextBox)(f, "txtname").Text = name
        Field(Of RichTextBox)(f, "txtsdetail").Text = note
        Field(Of TextBox)(f, "samount").Text = amount
    End Sub

    <Theory>
    <InlineData("Sdetail", "shouru")>
    <InlineData("Zdetail", "zhichu")>
    Public Sub AddPickSaveDelete(ByVal form As String, ByVal table As String)
        Dim f As Form = Open(form)
        Dim grid As DataGrid = Field(Of DataGrid)(f, "DataGrid1")
        ' The apostrophe checks that a quote in the name is stored and shown back intact.
        Fill(f, "Bob's pay", "first", "100")
        Press(f, "添加")
        Fill(f, "second", "other", "12.5")
        Press(f, "添加")
        Dim rows As DataView = grid.DataSource
        Assert.Equal(2, rows.Count)
        Assert.Equal("Bob's pay", rows(0)(1))
        ' Column 5 holds the date the row was added, which should be today.
        Assert.Equal(Today, rows(0)(5))

        ' Clicking a row copies its values into the text boxes, and its id from column 0 goes into
        ' bianhao, which 保存 then updates.
        ClickRow(grid, 1)
        Assert.Equal("second", Field(Of TextBox)(f, "txtname").Text)
        Assert.Equal(rows(1)(0).ToString, Field(Of TextBox)(f, "bianhao").Text)
        Fill(f, "changed", "other", "40")
        Assert.Equal({"保存成功!"}, New Dialogs(Sub() Press(f, "保存")).Messages)
        ' Column names start with the table's first letter, e.g. shouru gives samount and sid. The
        ' fresh database starts empty, so the second added row is expected to have id 2.
        Assert.Equal(40, Exec("select sum(" & table.Substring(0, 1) & "amount) from " & table & " where " & table.Substring(0, 1) & "id = 2"))

        ClickRow(grid, 0)
        Assert.Equal({"删除成功！"}, New Dialogs(Sub() Press(f, "删除")).Messages)
        ' The grid's source is read again after the delete instead of reusing rows.
        rows = grid.DataSource
        Assert.Equal(1, rows.Count)
        Assert.Equal("changed", rows(0)(1))
    End Sub

    <Theory>
    <InlineData("Sdetail")>
    <InlineData("Zdetail")>
    Public Sub WrongInputIsRefused(ByVal form As String)
        Dim f As Form = Open(form)
        Fill(f, "name", "", "10")
        Assert.Equal({"请完整输入！"}, New Dialogs(Sub() Press(f, "添加")).Messages)
        Fill(f, "name", "note", "ten")
        Assert.Equal({"请输入正确的金额！"}, New Dialogs(Sub() Press(f, "添加")).Messages)
        Fill(f, "name", "note", "10")
        Assert.Equal({"你没有选择要修改的行！"}, New Dialogs(Sub() Press(f, "保存")).Messages)
        ' With nothing selected and an empty table, 删除 gives the 00014 message.
        Assert.Equal({"已经没有数据可以删除了。错误代码：00014"}, New Dialogs(Sub() Press(f, "删除")).Messages)
        ' No refused press may have written a row to either table; count(*) comes back as a Long.
        Assert.Equal(0L, Exec("select count(*) from shouru") + Exec("select count(*) from zhichu"))
    End Sub

    <Theory>
    <InlineData("Sdetail", "meREPORTsDetail")>
    <InlineData("Zdetail", "meREPORTzDetail")>
    Public Sub PrintShowsEveryRow(ByVal form As String, ByVal report As String)
        Dim f As Form = Open(form)
        For Each name As String In {"a", "b", "c"}
            Fill(f, name, "note", "1")
            Press(f, "添加")
        Next
        Dim d As New Dialogs(Sub() Press(f, "打印"))
        ' Dialogs keeps the modal preview it closed, so its viewer can still be inspected
        ' afterwards.
        Dim viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer = CType(d.Forms(0), Form1).CrystalReportViewer1
        Assert.Equal(report, viewer.ReportSource.GetType().Name)
        ' In the stub the viewer's DataSource is the table bound to the report, so all three added
        ' rows must have reached it.
        Assert.Equal(3, CType(viewer.DataSource, DataTable).Rows.Count)
    End Sub
End Class
