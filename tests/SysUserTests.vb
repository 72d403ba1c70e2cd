''' <summary>
''' Drives the user-management form against a fresh database. AddBob fills in a user, presses the
''' add button and picks the new grid row, and each test then reads that user back with a query on
''' id 2. The stored password there is the 32-character MD5 of the typed text. Saving edits goes
''' through an old-password dialog that OldPassword answers. A wrong answer leaves the row
''' unchanged, and a closed dialog reports the same message.
''' </summary>
Public Class SysUserTests
    Inherits FreshDatabase

    Private Function AddBob() As SysUser
        Dim f As New SysUser
        f.Show()
        f.txtname.Text = "bob"
        f.txtPWD.Text = "密码"
        f.QX.SelectedIndex = 1
        Press(f, "添加")
        ' Admin already fills row 0, so row 1 is the new user.
        ClickRow(f.DataGrid1, 1)
        Return f
    End Function

    Private Function Bob() As String
        Return Exec("select SysUserName || ',' || QX || ',' || SysPassWord from SysUser where id = 2")
    End Function

    Private Function OldPassword(ByVal password As String) As Action(Of Form)
        Return Sub(d As oldpawd)
                   d.txtPWD.Text = password
                   d.Button1.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub ListAddPickDelete()
        Dim f As SysUser = AddBob()
        Assert.Equal(2, f.QX.Items.Count)
        Assert.Equal("bob,普通用户," & DataBase.MD5("密码", 32), Bob())
        ' Picking the row leaves the password box empty instead of showing the stored hash.
        Assert.Equal({"2", "bob", "", "普通用户"}, {f.bianhao.Text, f.txtname.Text, f.txtPWD.Text, f.QX.Text})

        Assert.Equal({"删除成功！"}, New Dialogs(Sub() Press(f, "删除")).Messages)
        Dim rows As DataView = f.DataGrid1.DataSource
        Assert.Equal(1, rows.Count)
        Assert.Equal("admin", rows(0)("用户名"))
    End Sub

    <Fact>
    Public Sub SaveNeedsTheOldPassword()
        Dim f As SysUser = AddBob()
        f.txtname.Text = "bobby"
        f.txtPWD.Text = "new"
        f.QX.SelectedIndex = 0
        ' Another password of as many Chinese characters is still a wrong one.
        Dim wrong As New Dialogs(Sub() Press(f, "保存"), OldPassword("你好"))
        Assert.Equal({"密码不正确"}, wrong.Messages)
        Assert.Equal("bob,普通用户," & DataBase.MD5("密码", 32), Bob())

        Dim closed As New Dialogs(Sub() Press(f, "保存"))
        Assert.Equal({"密码不正确"}, closed.Messages)

        Dim right As New Dialogs(Sub() Press(f, "保存"), OldPassword("密码"))
        Assert.Equal({"保存成功!"}, right.Messages)
        Assert.Equal("bobby,管理员," & DataBase.MD5("new", 32), Bob())
    End Sub
End Class
