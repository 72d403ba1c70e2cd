''' <summary>
''' Drives sign-in and the main window through the shared globals. SignIn resets islogin, fills a
''' fresh login form and clicks 登录 under Dialogs, and the tests then read islogin, logineduser and
''' userQx. With the fresh database, admin/admin signs in with QX 管理员, while a wrong password or
''' blank field leaves islogin False. Cancelling Main's login leaves it False, and the menu opens
''' every screen for 管理员 but refuses user management to 普通用户.
''' </summary>
Public Class SignInTests
    Inherits FreshDatabase

    Private Function SignIn(ByVal name As String, ByVal password As String) As Dialogs
        ' Reset first, because login leaves islogin untouched on a refused try and the value is
        ' shared between tests.
        islogin = False
        Dim f As New login
        f.Show()
        f.txtname.Text = name
        f.txtPWD.Text = password
        Return New Dialogs(Sub() f.Button1.PerformClick())
    End Function

    <Fact>
    Public Sub RightPasswordSignsIn()
        SignIn("admin", "admin")
        Assert.True(islogin)
        Assert.Equal("admin", logineduser)
        Assert.Equal("管理员", userQx)
    End Sub

    <Fact>
    Public Sub WrongPasswordOrEmptyFieldDoesNotSignIn()
        Assert.Equal({"用户名或密码错误！"}, SignIn("admin", "wrong").Messages)
        Assert.False(islogin)
        Assert.Equal({"请完整输入！"}, SignIn("admin", " ").Messages)
        Assert.False(islogin)
    End Sub

    <Fact>
    Public Sub CancelEndsTheProgram()
        Dim d As New Dialogs(AddressOf Main, Sub(f) CType(f, login).Button2.PerformClick())
        Assert.IsType(Of login)(d.Forms.Item(0))
        Assert.False(islogin)
    End Sub

    <Fact>
    Public Sub MainWindowOpensEachScreen()
        userQx = "管理员"
        Dim main As New Mainform
        main.Show()
        Dim d As New Dialogs(Sub()
                                 main.mnuSdetail.PerformClick()
                                 main.mnuZdetail.PerformClick()
                                 main.mnuSstat.PerformClick()
                                 main.mnuSysUser.PerformClick()
                             End Sub)
        Assert.Equal({"Sdetail", "Zdetail", "Sstat", "SysUser"}, d.Forms.ConvertAll(Function(f) f.Name))
    End Sub

    <Fact>
    Public Sub OrdinaryUserCannotManageUsers()
        userQx = "普通用户"
        Dim main As New Mainform
        main.Show()
        Dim d As New Dialogs(Sub() main.mnuSysUser.PerformClick())
        Assert.Equal({"你没有管理用户的权限！"}, d.Messages)
        Assert.Empty(d.Forms)
    End Sub
End Class
