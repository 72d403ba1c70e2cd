''' <summary>
''' A Windows form for viewing and maintaining rows of the zhichu table. Load and reload fill
''' DataGrid1 from zhichu with display headers, and Load fills the sclass combo from zclass. The
''' toolbar dispatches to the add, delete, save and print handlers. Clicking a grid row copies it
''' into the edit controls, and bianhao holds that row's zid, which save relies on. Add, delete and
''' save finish by closing and disposing the shared mydb and calling reload.
''' </summary>
Public Class Zdetail

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    ''' <summary>
    ''' A DataBase instance shared by load, reload, add, save and print, each of which calls Close
    ''' and Dispose on it after its queries.
    ''' </summary>
    Dim mydb As New DataBase
    Private Sub Zdetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mysql As String = "select * from zhichu"
        Dim mydataview As New DataView
        Try
            mydataview = mydb.RunSelectSQL(mysql)
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00010")
            Exit Sub
        End Try
        ' Headers are renamed by position, so zhichu's columns must come back in this order: id,
        ' name, category, remark, amount, date.
        mydataview.Table.Columns(0).ColumnName = "编号"
        mydataview.Table.Columns(1).ColumnName = "支出名称"
        mydataview.Table.Columns(2).ColumnName = "支出分类"
        mydataview.Table.Columns(3).ColumnName = "备注"
        mydataview.Table.Columns(4).ColumnName = "支出金额"
        mydataview.Table.Columns(5).ColumnName = "添加日期"
        DataGrid1.DataSource = mydataview

        Dim mysql1 As String = "select zclass from zclass"
        Dim mydataview1 As New DataView
        Try
            mydataview1 = mydb.RunSelectSQL(mysql1)
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00011")
            Exit Sub
        End Try
        ' Display and value are both the zclass text, so SelectedItem("zclass") in add and save
        ' yields the category name that is stored in zhichu.zclass.
        sclass.DisplayMember = "zclass"
        sclass.ValueMember = "zclass"
        mydataview1.Table.Columns(0).ReadOnly = True
        sclass.DataSource = mydataview1
        mydb.Close()
        mydb.Dispose()
    End Sub

    ''' <summary>
    ''' The clicked button is compared by reference against each toolbar button field.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        If e.Button Is additem Then additemsub()
        If e.Button Is deleteitem Then deleteitemsub()
        If e.Button Is saveitem Then saveitemsub()
        If e.Button Is printf Then myprintsub()
    End Sub
    ''' <summary>
    ''' Re-runs the Load queries so the grid shows the result of an insert, update or delete; add,
    ''' delete and save call it last.
    ''' </summary>
    Public Sub reload()
        Dim mysql As String = "select * from zhichu"
        Dim mydataview As New DataView
        Try
            mydataview = mydb.RunSelectSQL(mysql)
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00012")
            Exit Sub
        End Try
        mydataview.Table.Columns(0).ColumnName = "编号"
        mydataview.Table.Columns(1).ColumnName = "支出名称"
        mydataview.Table.Columns(2).ColumnName = "支出分类"
        mydataview.Table.Columns(3).ColumnName = "备注"
        mydataview.Table.Columns(4).ColumnName = "支出金额"
        mydataview.Table.Columns(5).ColumnName = "添加日期"
        DataGrid1.DataSource = mydataview
        DataGrid1.Refresh()
        DataGrid1.Refresh()

        Dim mysql1 As String = "select zclass from zclass"
        Dim mydataview1 As New DataView
        mydataview1 = mydb.RunSelectSQL(mysql1)
        sclass.DisplayMember = "zclass"
        sclass.ValueMember = "zclass"
        mydb.Close()
        mydb.Dispose()
    End Sub

    Public Sub additemsub()
        ' Name, detail and amount must all be non-blank after trimming; if any one is blank,
        ' nothing is written.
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

        ' zid and the date column are left out of the insert, so their values come from the
        ' database. Single quotes in name and detail are doubled to stay inside the SQL literals,
        ' so O'Neil becomes O''Neil.
        Dim mysql As String = "insert into zhichu (zname,zclass,zdetail,zamount) values("
        mysql = mysql + "'" + txtname.Text.ToString.Trim.Replace("'", "''") + "',"
        mysql = mysql + ("'" & sclass.SelectedItem("zclass") & "',")
        mysql = mysql + "'" + txtsdetail.Text.ToString.Trim.Replace("'", "''") + "',"
        mysql = mysql + "'" + samount.Text.ToString.Trim + "')"
        Try
            mydb.RunDelOrInsSQL(mysql)
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00013")
            Exit Sub
        End Try
        ' Clearing bianhao means a later save reports no selected row until a grid row is clicked
        ' again.
        txtname.Text = ""
        bianhao.Text = ""
        txtsdetail.Text = ""
        samount.Text = ""
        mydb.Close()
        mydb.Dispose()
        reload()
    End Sub

    Public Sub deleteitemsub()
        Dim deletestr As String
        ' This query only confirms that zhichu still has at least one row.
        Dim sqlstr As String = "select zid,zclass from zhichu"
        Dim tmydatabase As New DataBase
        Dim tmydataview As New DataView
        tmydataview = tmydatabase.RunSelectSQL(sqlstr)
        tmydatabase.Dispose()
        If tmydataview.Count < 1 Then
            MsgBox("已经没有数据可以删除了。错误代码：00014")
            Exit Sub
        End If
        ' The zid comes from column 0 of the grid's current row and is appended without quotes.
        deletestr = "delete from zhichu where zid =" & DataGrid1.Item(DataGrid1.CurrentCell.RowNumber, 0)
        Dim mydatabase As New DataBase
        Try
            mydatabase.RunDelOrInsSQL(deletestr)
            MsgBox("删除成功！")
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00015")
            Exit Sub
        End Try
        mydatabase.Dispose()
        bianhao.Text = ""
        mydb.Close()
        mydb.Dispose()
        reload()
    End Sub

    Public Sub saveitemsub()
        ' The statement is built here but runs only after the checks below pass; its zid comes
        ' from bianhao, which the grid click handler fills.
        Dim mysql As String = "update zhichu set zname='" + txtname.Text.ToString.Trim.Replace("'", "''") + "',"
        mysql = mysql + (" zclass='" & sclass.SelectedItem("zclass") & "',")
        mysql = mysql + "zdetail = '" + txtsdetail.Text.ToString.Trim.Replace("'", "''") + " ',"
        mysql = mysql + "zamount = '" + samount.Text.ToString.Trim + " '"
        mysql = mysql + "where zid=" + bianhao.Text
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
        Try
            mydb.RunDelOrInsSQL(mysql)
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


    ''' <summary>
    ''' A mouse-up on a cell makes that cell current and selects its row; columns 0 to 4 of the
    ''' current row are then copied into the edit controls.
    ''' </summary>
    Private Sub dataGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseUp
        Dim MyPoint As System.Drawing.Point = New System.Drawing.Point(e.X, e.Y)
        Dim gridHTI As DataGrid.HitTestInfo = DataGrid1.HitTest(MyPoint)
        Dim c As String
        Dim a As Integer
        If gridHTI.Type = DataGrid.HitTestType.Cell Then
            DataGrid1.CurrentCell = New DataGridCell(gridHTI.Row, gridHTI.Column)
            DataGrid1.Select(gridHTI.Row)
        End If
        ' If the grid has no current row, reading an item throws and the message below is shown
        ' instead.
        Try
            bianhao.Text = CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0))
            txtname.Text = CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 1))
            c = CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 2))
            ' Selects the combo entry whose zclass equals the row's category; if none matches, the
            ' previous selection stays.
            For a = 0 To sclass.Items.Count - 1
                If c = sclass.Items(a)("zclass") Then sclass.SelectedIndex = a
            Next
            txtsdetail.Text = CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 3))
            samount.Text = CStr(DataGrid1.Item(DataGrid1.CurrentRowIndex, 4))
        Catch ex As Exception
            MsgBox("已经没有项目可以选择了！错误代码：00017")
        End Try
    End Sub

    ''' <summary>
    ''' Loads all of zhichu as a DataTable and passes it with the report file name to Form1, which
    ''' is shown modally and disposed once it closes.
    ''' </summary>
    Private Sub myprintsub()
        Dim mytable As New DataTable
        Dim mysql As String = "select * from zhichu"
        mytable = mydb.RunSelectSqlReTable(mysql)
        mydb.Close()
        mydb.Dispose()
        Dim mystr As String = "meREPORTzDetail.rpt"
        Dim myreport As New Form1(mytable, mystr)
        myreport.ShowDialog()
        myreport.Dispose()
    End Sub
End Class
