' A form for income records: the grid shows every row of the shouru table, and the category combo
' box lists the rows of sclass. Clicking a grid row copies its id, name, category, detail and
' amount into the edit fields. The toolbar then inserts, updates or deletes a row using SQL built
' from those fields, or prints the table. After each change reload rebinds the grid. The read-only
' bianhao box holds the selected row's id, and only the grid click fills it.
Partial Public Class Sdetail
    ''' <summary>
    ''' Shared DataBase wrapper used by load, reload, add, save and print, while deleteitemsub
    ''' creates its own DataBase instances.
    ''' </summary>
    Dim mydb As New DataBase

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub Sdetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sqlstr As String = "select * from shouru"
        Dim dv As New DataView
        Try
            dv = mydb.RunSelectSQL(sqlstr)
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00010")
            Exit Sub
        End Try

        ' The columns are renamed by position, so the query must return at least six columns in
        ' this order. Column 0 is later read back from the grid as the row id.
        dv.Table.Columns.Item(0).ColumnName = "编号"
        dv.Table.Columns.Item(1).ColumnName = "收入名称"
        dv.Table.Columns.Item(2).ColumnName = "收入分类"
        dv.Table.Columns.Item(3).ColumnName = "备注"
        dv.Table.Columns.Item(4).ColumnName = "收入金额"
        dv.Table.Columns.Item(5).ColumnName = "添加日期"
        DataGrid1.DataSource = dv
        Dim sqlstrs As String = "select sclass from sclass"
        Dim dvs As New DataView
        Try
            dvs = mydb.RunSelectSQL(sqlstrs)
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00011")
            Exit Sub
        End Try
        ' DisplayMember and ValueMember are both the sclass column, so each item is a row view,
        ' and add and save read the text back with SelectedItem("sclass").
        sclass.DisplayMember = "sclass"
        sclass.ValueMember = "sclass"
        dvs.Table.Columns.Item(0).ReadOnly = True
        sclass.DataSource = dvs

        mydb.Close()
        mydb.Dispose()
    End Sub

    ''' <summary>
    ''' Each button is tested on its own, but a click matches at most one of the four toolbar
    ''' buttons.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        If e.Button Is additem Then
            additemsub()
        End If
        If e.Button Is deleteitem Then
            Call deleteitemsub()
        End If
        If e.Button Is saveitem Then
            Call saveitemsub()
        End If
        If e.Button Is printf Then
            Call myprintsub()
        End If
    End Sub

    ''' <summary>
    ''' Called after every add, delete and save so the grid is rebound to the table's current rows.
    ''' The category query has no Try, so a failure here raises out of the calling handler.
    ''' </summary>
    Public Sub reload()
        Dim sqlstr As String = "select * from shouru"
        Dim dv As New DataView
        Try
            dv = mydb.RunSelectSQL(sqlstr)
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00012")
            Exit Sub
        End Try

        dv.Table.Columns.Item(0).ColumnName = "编号"
        dv.Table.Columns.Item(1).ColumnName = "收入名称"
        dv.Table.Columns.Item(2).ColumnName = "收入分类"
        dv.Table.Columns.Item(3).ColumnName = "备注"
        dv.Table.Columns.Item(4).ColumnName = "收入金额"
        dv.Table.Columns.Item(5).ColumnName = "添加日期"

        DataGrid1.DataSource = dv
        DataGrid1.Refresh()
        DataGrid1.Refresh()
        Dim sqlstrs As String = "select sclass from sclass"
        Dim dvs As New DataView
        dvs = mydb.RunSelectSQL(sqlstrs)
        sclass.DisplayMember = "sclass"
        sclass.ValueMember = "sclass"

        mydb.Close()
        mydb.Dispose()
    End Sub

    Public Sub additemsub()
        ' All three text fields must be non-blank after trimming. The amount must then pass
        ' IsNumeric: "12.5" passes and "12a" fails.
        If txtname.Text.ToString.Trim = "" Or txtsdetail.Text.ToString.Trim = "" Or samount.Text.ToString.Trim = "" Then
            MsgBox("请完整输入！")
            txtname.Focus()
            Exit Sub
        End If
        If IsNumeric(samount.Text.Trim) = False Then
            MsgBox("请输入正确的金额！")
            samount.Focus()
            Exit Sub
        End If
        ' Text values are quoted with single quotes doubled, so a name O'Neil is sent as
        ' 'O''Neil'. The category comes from the combo box unchanged. sid is not listed.
        Dim sqlstr As String = "insert into shouru (SRname,Sclass,Sdetail,Samount) values("
        sqlstr = sqlstr & "'" & txtname.Text.ToString.Trim.Replace("'", "''") & "',"

        sqlstr += "'" & sclass.SelectedItem("sclass") & "',"
        sqlstr = sqlstr & "'" & txtsdetail.Text.ToString.Trim.Replace("'", "''") & "',"
        sqlstr = sqlstr & "'" & samount.Text.ToString.Trim.Replace("'", "''") & "')"
        Try
            mydb.RunDelOrInsSQL(sqlstr)
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00013")
            Exit Sub
        End Try
        ' Clearing bianhao means a following save needs a new grid click.
        txtname.Text = ""
        bianhao.Text = ""
        txtsdetail.Text = ""
        samount.Text = ""
        mydb.Close()
        mydb.Dispose()
        reload()
    End Sub

    Public Sub deleteitemsub()
        ' This count covers the whole table, not the selection, so the only case it stops is an
        ' empty table.
        Dim sqlstr As String = "select sid,sclass from shouru"
        Dim mydbs As New DataBase
        Dim dvs As New DataView
        dvs = mydbs.RunSelectSQL(sqlstr)
        mydbs.Dispose()
        If dvs.Count < 1 Then
            MsgBox("已经没有数据可以删除了。错误代码：00014")
            Exit Sub
        End If

        Dim sqlstr2 As String = "delete from shouru where sid ="
        ' The id in column 0 of the grid's current row is appended unquoted, so it must be
        ' numeric.
        sqlstr2 = sqlstr2 & DataGrid1.Item(DataGrid1.CurrentCell.RowNumber, 0)
        Dim mydbdel As New DataBase
        Try
            mydbdel.RunDelOrInsSQL(sqlstr2)
            MsgBox("删除成功！")
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00015")
            Exit Sub
        End Try
        mydbdel.Dispose()
        bianhao.Text = ""
        mydb.Close()
        mydb.Dispose()
        reload()
    End Sub

    ''' <summary>
    ''' The statement is built before the checks below, which run in order: row selected, fields
    ''' filled, amount numeric.
    ''' </summary>
    Public Sub saveitemsub()
        Dim sqlstr As String = "update shouru set SRname='" & txtname.Text.ToString.Trim.Replace("'", "''") & "',"

        sqlstr += " Sclass='" & sclass.SelectedItem("sclass") & "',"

        sqlstr = sqlstr & "Sdetail = '" & txtsdetail.Text.ToString.Trim.Replace("'", "''") & " ',"
        sqlstr = sqlstr & "samount = '" & samount.Text.ToString.Trim.Replace("'", "''") & " '"
        sqlstr = sqlstr & "where sid=" & bianhao.Text

        ' bianhao is read-only and filled only by a grid click. Add, save and delete clear it, so
        ' a save after any of them needs a fresh row selection.
        If bianhao.Text = "" Then
            MsgBox("你没有选择要修改的行！")
            Exit Sub
        End If
        If txtname.Text.ToString.Trim = "" Or txtsdetail.Text.ToString.Trim = "" Or samount.Text.ToString.Trim = "" Then
            MsgBox("请完整输入！")
            txtname.Focus()
            Exit Sub
        End If

        If IsNumeric(samount.Text.Trim) = False Then
            MsgBox("请输入正确的金额！")
            samount.Focus()
            Exit Sub
        End If

        ' The fields are cleared only when the update succeeds. Either way the grid is reloaded.
        Try
            mydb.RunDelOrInsSQL(sqlstr)
            MsgBox("保存成功!")
            txtname.Text = ""
            bianhao.Text = ""
            txtsdetail.Text = ""
            samount.Text = ""
        Catch ex As Exception
            MsgBox("操作数据出错啦！错误代码：000016")
        End Try
        mydb.Close()
        mydb.Dispose()

        reload()
    End Sub

    Private Sub dataGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
 Handles DataGrid1.MouseUp
        ' The current cell moves and the row is selected only when the release is over a cell.
        ' Otherwise the fields are filled from whatever row is already current.
        Dim pt As New Point(e.X, e.Y)
        Dim hti As DataGrid.HitTestInfo = DataGrid1.HitTest(pt)
        If hti.Type = DataGrid.HitTestType.Cell Then
            DataGrid1.CurrentCell = New DataGridCell(hti.Row, hti.Column)
            DataGrid1.Select(hti.Row)
        End If
        Try
            bianhao.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 0)
            txtname.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 1)

            Dim [myclass] As String = DataGrid1.Item(DataGrid1.CurrentRowIndex, 2)
            ' The category text is matched against every combo item. With no match the selection
            ' stays as it was, and with duplicates the last match wins.
            For i As Integer = 0 To sclass.Items.Count - 1
                If [myclass] = sclass.Items(i)("sclass") Then
                    sclass.SelectedIndex = i
                End If
            Next

            txtsdetail.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 3)
            samount.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 4)
        Catch ex As Exception
            MsgBox("已经没有项目可以选择了！错误代码：00017")
        End Try

    End Sub

    ''' <summary>
    ''' The whole table is loaded as a DataTable and passed with the report file name to Form1. That
    ''' form is shown modally and disposed once it closes.
    ''' </summary>
    Private Sub myprintsub()
        Dim ds As New DataTable
        Dim myform As Form1
        Dim sql As String = "select * from shouru"
        ds = mydb.RunSelectSqlReTable(sql)
        mydb.Close()
        mydb.Dispose()
        myform = New Form1(ds, "meREPORTsDetail.rpt")
        myform.ShowDialog()
        myform.Dispose()
    End Sub
End Class
