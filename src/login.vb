''' <summary>
''' Sign-in dialog: 登录 checks the trimmed name and password against SysUser. On a match it stores
''' the result in the shared globals islogin, logineduser and userQx and closes. 取消 sets islogin to
''' False and closes. Callers learn the outcome only through these globals.
''' </summary>
Public Class login
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents txtPWD As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtname = New System.Windows.Forms.TextBox
        Me.txtPWD = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 24)
        Me.Label1.Text = "用户名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 24)
        Me.Label2.Text = "密码"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(88, 24)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(144, 21)
        Me.txtname.TabIndex = 0
        '
        'txtPWD
        '
        Me.txtPWD.Location = New System.Drawing.Point(88, 64)
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtPWD.Size = New System.Drawing.Size(144, 21)
        Me.txtPWD.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(56, 112)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "登录"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(144, 112)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 24)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "取消"
        '
        'login
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(264, 157)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.txtPWD)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "登录"
        Me.ResumeLayout(False)

    End Sub

#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Or evaluates both sides, and a field of spaces counts as empty after Trim.
        If txtname.Text.ToString.Trim = "" Or txtPWD.Text.ToString.Trim = "" Then
            MsgBox("请完整输入！")
            txtname.Focus()
            Exit Sub
        End If
        ' The name and the password's MD5 are both matched, so a row comes back only for the right pair.
        Dim conn As New System.Data.OleDb.OleDbConnection(DataBase.constr)
        Dim cmd As New System.Data.OleDb.OleDbCommand("select QX from SysUser where SysUserName = ? and SysPassWord = ?", conn)
        cmd.Parameters.AddWithValue("?", txtname.Text.ToString.Trim)
        ' SysPassWord must hold exactly what DataBase.MD5 returns for the trimmed password with
        ' argument 32.
        cmd.Parameters.AddWithValue("?", DataBase.MD5(txtPWD.Text.ToString.Trim, 32))
        conn.Open()
        ' ExecuteScalar gives the QX of the first matching row, or Nothing when no row matches.
        Dim qx As Object = cmd.ExecuteScalar()
        conn.Close()
        conn.Dispose()
        If qx Is Nothing Then
            MsgBox("用户名或密码错误！")
            txtPWD.Focus()
            ' A refused try leaves islogin as it was, so callers must reset it themselves.
            Exit Sub
        End If
        ' These globals are set only on success, after the database answer.
        islogin = True
        logineduser = txtname.Text.ToString.Trim
        userQx = qx
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        islogin = False
        Me.Close()
    End Sub
End Class
