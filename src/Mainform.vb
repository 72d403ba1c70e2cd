''' <summary>
''' Main window after sign-in: each menu item builds a fresh income, expense, statistics or
''' user-management form and shows it modally, and 退出 closes this window. The title comes from the
''' shared logineduser global, and user management is gated on the shared userQx value, so login
''' must have filled both before this form is built.
''' </summary>
Public Class Mainform
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' The title is set once here and never refreshed, so a later change to logineduser does
        ' not show.
        Me.Text = "家庭财务通 - " & logineduser
    End Sub

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuSdetail As System.Windows.Forms.MenuItem
    Friend WithEvents mnuZdetail As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSstat As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSysUser As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuSdetail = New System.Windows.Forms.MenuItem
        Me.mnuZdetail = New System.Windows.Forms.MenuItem
        Me.mnuSstat = New System.Windows.Forms.MenuItem
        Me.mnuSysUser = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSdetail, Me.mnuZdetail, Me.mnuSstat, Me.mnuSysUser, Me.mnuExit})
        Me.mnuSdetail.Text = "登记收入"
        Me.mnuZdetail.Text = "登记支出"
        Me.mnuSstat.Text = "统计分析"
        Me.mnuSysUser.Text = "用户管理"
        Me.mnuExit.Text = "退出"
        '
        'Mainform
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Menu = Me.MainMenu1
        Me.Name = "Mainform"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen

    End Sub

#End Region

    Private Sub mnuSdetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSdetail.Click
        Dim myform As New Sdetail
        ' ShowDialog blocks until that screen closes, so only one screen is open at a time.
        myform.ShowDialog()
    End Sub

    Private Sub mnuZdetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZdetail.Click
        Dim myform As New Zdetail
        myform.ShowDialog()
    End Sub

    Private Sub mnuSstat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSstat.Click
        Dim myform As New Sstat
        myform.ShowDialog()
    End Sub

    Private Sub mnuSysUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSysUser.Click
        ' The check is an exact text match, so any other QX value, including an empty one, gets
        ' the message and no dialog opens.
        If userQx <> "管理员" Then
            MsgBox("你没有管理用户的权限！")
            Exit Sub
        End If
        Dim myform As New SysUser
        myform.ShowDialog()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
End Class
