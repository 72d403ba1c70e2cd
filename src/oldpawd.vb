''' <summary>
''' Asks for the current password before a change. 確定 looks for the SysUser row whose id is the
''' shared uid and whose SysPassWord equals the hash of the trimmed input. It stores whether one
''' exists in isok and closes, and the caller then reads it through oldpwd.
''' </summary>
Public Class oldpawd
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' Closing the dialog without 确定 leaves the outcome False.
        isok = False
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPWD As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPWD = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 24)
        Me.Label1.Text = "原密码"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPWD
        '
        Me.txtPWD.Location = New System.Drawing.Point(80, 24)
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtPWD.Size = New System.Drawing.Size(136, 21)
        Me.txtPWD.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(88, 64)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "确定"
        '
        'oldpawd
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(240, 109)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPWD)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "oldpawd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "请输入原密码"
        Me.ResumeLayout(False)

    End Sub

#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim conn As New System.Data.OleDb.OleDbConnection(DataBase.constr)
        Dim cmd As New System.Data.OleDb.OleDbCommand("select id from SysUser where id = ? and SysPassWord = ?", conn)
        cmd.Parameters.AddWithValue("?", uid)
        cmd.Parameters.AddWithValue("?", DataBase.MD5(txtPWD.Text.ToString.Trim, 32))
        conn.Open()
        ' An empty input is hashed and checked like any other value rather than refused.
        isok = cmd.ExecuteScalar() IsNot Nothing
        conn.Close()
        conn.Dispose()
        Me.Close()
    End Sub

    Public Function oldpwd() As Boolean
        Return isok
    End Function
End Class
