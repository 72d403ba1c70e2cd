''' <summary>
''' Manages system user accounts in a Windows form: a DataGrid lists users from the SysUser table
''' and the QX combo box offers permission entries from the qx table. Clicking a grid cell copies
''' that row into the text boxes and combo box. The toolbar then adds a user, deletes the current
''' row or updates the row whose id is in bianhao, with passwords stored as MD5 hex strings. Each
''' successful change calls reload to refresh both bindings. The field mydb is shared by loading,
''' adding and saving.
''' </summary>
Public Class SysUser

    Public Sub New()
        MyBase.New()

        '该调用是 Windows Form 设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    ''' <summary>
    ''' Shared helper for the queries in Load, reload, additemsub and saveitemsub. Each of those
    ''' calls Close and Dispose on it once its work is done. deleteitemsub creates its own DataBase
    ''' instances instead.
    ''' </summary>
    Dim mydb As New DataBase

    ''' <summary>
    ''' Binds the grid first and then the combo box. A failed query shows a message and exits, so
    ''' any later steps in the method do not run.
    ''' </summary>
    Private Sub SysUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '加载 Dgrid 
        Dim tsql As String
        Dim tdata As DataView
        tsql = "select id,sysusername,qx from SysUser"
        tdata = New DataView
        Try
            tdata = mydb.RunSelectSQL(tsql)
        Catch ex As Exception
            MsgBox(ex.ToString + "执行程序时出现错误。错误编号：00050")
            Exit Sub
        End Try
        ' Renaming is by position, so it depends on the select listing id, sysusername, qx in that
        ' order.
        tdata.Table.Columns(0).ColumnName = "编号"
        tdata.Table.Columns(1).ColumnName = "用户名"
        tdata.Table.Columns(2).ColumnName = "权限"
        DataGrid1.DataSource = tdata

        Dim qxsql As String
        Dim qxdata As DataView
        qxsql = "select qxname,qx from qx"
        qxdata = New DataView
        Try
            qxdata = mydb.RunSelectSQL(qxsql)
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00051")
            Exit Sub
        End Try
        ' DisplayMember and ValueMember are set before DataSource, so the combo shows qxname text
        ' from its first binding.
        QX.DisplayMember = "qxname"
        QX.ValueMember = "qx"
        QX.DataSource = qxdata
        mydb.Close()
        mydb.Dispose()

    End Sub

    ''' <summary>
    ''' Matches the clicked button by object identity. Buttons other than these three do nothing.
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
    End Sub

    ''' <summary>
    ''' Repeats the Load queries so the grid and combo box show the table after an add, delete or
    ''' save.
    ''' </summary>
    Sub reload()
        Dim tsql As String
        Dim tdata As DataView
        tsql = "select id,sysusername,qx from SysUser"
        tdata = New DataView
        Try
            tdata = mydb.RunSelectSQL(tsql)
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00050")
            Exit Sub
        End Try
        tdata.Table.Columns(0).ColumnName = "编号"
        tdata.Table.Columns(1).ColumnName = "用户名"
        tdata.Table.Columns(2).ColumnName = "权限"
        DataGrid1.DataSource = tdata

        Dim qxsql As String
        Dim qxdata As DataView
        qxsql = "select qxname,qx from qx"
        qxdata = New DataView
        Try
            qxdata = mydb.RunSelectSQL(qxsql)
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00051")
            Exit Sub
        End Try
        QX.DisplayMember = "qxname"
        QX.ValueMember = "qx"
        QX.DataSource = qxdata
        mydb.Close()
        mydb.Dispose()
    End Sub

    ''' <summary>
    ''' Both fields must be non-blank after trimming. Single quotes in the name are doubled so the
    ''' name stays inside its SQL string literal.
    ''' </summary>
    Sub additemsub()
        '添加条目出错则反回
        If txtname.Text.ToString.Trim = "" Or txtPWD.Text.ToString.Trim = "" Then
            MsgBox("请完整输入！")
            txtname.Focus()
            Exit Sub
        End If

        Dim mpassword As String = txtPWD.Text.ToString.Trim

        Dim sql As String
        Dim pwmd5 As String
        pwmd5 = MD5(mpassword, 32)

        sql = "insert into SysUser(SysUserName,SysPassWord,QX) values("
        sql = sql + "'" + txtname.Text.ToString.Trim.Replace("'", "''") + "',"
        sql = sql + "'" + pwmd5 + "',"
        ' Stores the selected entry's qxname, not its qx value. dataGrid1_MouseUp matches the
        ' grid's qx column against qxname, so both places must use the same column.
        sql = sql + ("'" & QX.SelectedItem("qxname") & "')")

        Try
            mydb.RunDelOrInsSQL(sql)
        Catch ex As Exception
            MsgBox(ex.ToString + "执行程序时出现错误。错误编号：00052")
            Exit Sub
        End Try
        ' The inputs are cleared only on success, because the Catch block exits earlier.
        txtname.Text = ""
        txtPWD.Text = ""
        mydb.Close()
        mydb.Dispose()
        reload()
    End Sub

    ''' <summary>
    ''' Counts rows with a separate DataBase first, so an empty table gives a message instead of a
    ''' delete.
    ''' </summary>
    Sub deleteitemsub()
        Dim tsql As String
        Dim tget As DataBase
        Dim tdata As DataView
        tsql = "select id from SysUser"
        tget = New DataBase
        tdata = New DataView
        tdata = tget.RunSelectSQL(tsql)
        If tdata.Count < 1 Then
            MsgBox("已经没有数据可以删除了。错误代码：00053")
            Exit Sub
        End If
        Dim deletestr As String
        ' The id comes from column 0 of the current cell's row. It is concatenated without quotes,
        ' so it must be numeric.
        deletestr = "delete from sysuser where id =" & DataGrid1.Item(DataGrid1.CurrentCell.RowNumber, 0)
        Dim mydbdel As New DataBase
        Try
            mydbdel.RunDelOrInsSQL(deletestr)
            MsgBox("删除成功！")
        Catch ex As Exception
            MsgBox("执行程序时出现错误。错误编号：00054")
            Exit Sub
        End Try
        mydb.Close()
        mydb.Dispose()
        reload()
    End Sub

    ''' <summary>
    ''' Sets uid from bianhao and shows the oldpawd dialog modally. The update runs only when
    ''' m.oldpwd() returns True. The name, permission and password hash are all rewritten for the
    ''' row with that id.
    ''' </summary>
    Sub saveitemsub()
        Dim m As New oldpawd
        uid = bianhao.Text.Trim
        m.ShowDialog()
        If m.oldpwd() Then
            Dim tsql As String
            tsql = "update sysuser set sysusername='" + txtname.Text.ToString.Trim.Replace("'", "''") + "',"

            tsql = tsql + (" qx='" & QX.SelectedItem("qxname") & "',")
            tsql = tsql + "syspassword = '" + DataBase.MD5(txtPWD.Text.ToString.Trim, 32) + "' "
            tsql = tsql + "where id=" + bianhao.Text
            ' These checks come after the SQL text is built but before it is executed, so a blank
            ' id or blank input never reaches the database.
            If bianhao.Text = "" Then
                MsgBox("请选择你要修改的用户！")
                Exit Sub
            End If
            If txtname.Text.ToString.Trim = "" Or txtPWD.Text.ToString.Trim = "" Then
                MsgBox("请完整输入！")
                txtname.Focus()
                Exit Sub
            End If
            Try
                mydb.RunDelOrInsSQL(tsql)
                MsgBox("保存成功!")
                txtname.Text = ""
                bianhao.Text = ""
                txtPWD.Text = ""
            Catch ex As Exception
                MsgBox("操作数据出错啦！错误代码：00055")
            End Try
            mydb.Close()
            mydb.Dispose()
            reload()
        Else
            MsgBox("密码不正确")
        End If
    End Sub

    '因为窗体中没有适当的事件，所以枚举 DataGrid 的点击
    Private Sub dataGrid1_MouseUp(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.MouseEventArgs) _
                                    Handles DataGrid1.MouseUp

        ' The hit test makes a clicked cell current and selects its row. Clicks outside cells
        ' still copy whichever row is current.
        Dim pt As New Point(e.X, e.Y)
        Dim htInfo As DataGrid.HitTestInfo
        htInfo = DataGrid1.HitTest(pt)
        '选中 DataGrid 控件的这个单元
        If htInfo.Type = System.Windows.Forms.DataGrid.HitTestType.Cell Then
            DataGrid1.CurrentCell = New System.Windows.Forms.DataGridCell(htInfo.Row, htInfo.Column)
            DataGrid1.Select(htInfo.Row)
        End If
        '下一个开关块用来控制 Datagrid 单元放到 txtbox 中，和告诉用户选择
        '如果用户试图在最后一行选择，则更好的显示框出现。

        Try
            bianhao.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 0)
            txtname.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 1)
            ' The grid holds no password, so a save requires typing it again.
            txtPWD.Text = ""
            Dim qxcode As String
            qxcode = DataGrid1.Item(DataGrid1.CurrentRowIndex, 2)
            '改变选择权限
            Dim i As Integer
            ' The loop does not stop at the first match. With duplicate names the last match wins,
            ' and with no match the previous selection stays.
            For i = 0 To QX.Items.Count - 1
                If qxcode = QX.Items(i)("qxname") Then
                    QX.SelectedIndex = i
                End If
            Next
        Catch ex As Exception
            MsgBox("已经没有项目可以选择了！错误代码：00017")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Hashes the UTF-8 bytes of the text with the MD5 algorithm from CryptoConfig. Each chosen
    ''' byte is written with Hex in lowercase and appended to sOutput. sOutput starts as Nothing,
    ''' which concatenation treats as empty.
    ''' </summary>
    Public Shared Function MD5(ByVal strSource As String, ByVal Code As Short) As String
        '将传递字符串转成UTF-8编码保存到字节数组里
        Dim buf As Byte() = (New System.Text.UTF8Encoding).GetBytes(strSource)

        Dim hash As Byte()
        Dim i As Integer
        Dim sOutput As String

        '声明一个 MD5 对象
        Dim myMD5 As System.Security.Cryptography.HashAlgorithm

        '创建该对象
        myMD5 = CType(System.Security.Cryptography.CryptoConfig.CreateFromName("MD5"), System.Security.Cryptography.HashAlgorithm)
        '使用 MD5 对象生成一个哈希字节数组
        '该数组包含字符串的加密值
        hash = myMD5.ComputeHash(buf)
        ' The MD5 hash has 16 bytes. Code 16 takes bytes 4 to 11, which is 8 bytes. Code 32 takes
        ' bytes 0 to 15. Any other Code walks the whole hash, so it picks the same 16 bytes as 32.
        Select Case Code
            Case 16
                '根据哈希字节数组，生成加密的 16 字符串
                For i = 4 To 11
                    sOutput += Hex(hash(i)).ToLower
                Next
            Case 32
                '根据哈希字节数组，生成加密的 32 字符串
                For i = 0 To 15
                    sOutput += Hex(hash(i)).ToLower
                Next
            Case Else
                '根据哈希字节数组，生成加密的字符串
                For i = 0 To hash.Length - 1
                    sOutput += Hex(hash(i)).ToLower
                Next
        End Select
        '显示加密字符串
        MD5 = sOutput
    End Function

End Class
