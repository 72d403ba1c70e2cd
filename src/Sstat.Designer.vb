<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sstat
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Chart5 As Dundas.Charting.WinControl.Chart
    Friend WithEvents Chart4 As Dundas.Charting.WinControl.Chart
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Chart3 As Dundas.Charting.WinControl.Chart
    Friend WithEvents Chart2 As Dundas.Charting.WinControl.Chart
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Chart1 As Dundas.Charting.WinControl.Chart
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button

    '注意: 以下过程是 Windows 窗体设计器所必需的
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim ChartArea1 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea
        Dim Legend1 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend
        Dim Series1 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series
        Dim Series2 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series
        Dim Title1 As Dundas.Charting.WinControl.Title = New Dundas.Charting.WinControl.Title
        Dim ChartArea2 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea
        Dim Legend2 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend
        Dim Series3 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series
        Dim Series4 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series
        Dim Title2 As Dundas.Charting.WinControl.Title = New Dundas.Charting.WinControl.Title
        Dim ChartArea3 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea
        Dim Legend3 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend
        Dim Series5 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series
        Dim Title3 As Dundas.Charting.WinControl.Title = New Dundas.Charting.WinControl.Title
        Dim ChartArea4 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea
        Dim Legend4 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend
        Dim Series6 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series
        Dim Series7 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series
        Dim Title4 As Dundas.Charting.WinControl.Title = New Dundas.Charting.WinControl.Title
        Dim ChartArea5 As Dundas.Charting.WinControl.ChartArea = New Dundas.Charting.WinControl.ChartArea
        Dim Legend5 As Dundas.Charting.WinControl.Legend = New Dundas.Charting.WinControl.Legend
        Dim Series8 As Dundas.Charting.WinControl.Series = New Dundas.Charting.WinControl.Series
        Dim Title5 As Dundas.Charting.WinControl.Title = New Dundas.Charting.WinControl.Title
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Sstat))
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Chart5 = New Dundas.Charting.WinControl.Chart
        Me.Chart4 = New Dundas.Charting.WinControl.Chart
        Me.Chart3 = New Dundas.Charting.WinControl.Chart
        Me.Chart2 = New Dundas.Charting.WinControl.Chart
        Me.Chart1 = New Dundas.Charting.WinControl.Chart
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.Chart5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(128, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(80, 21)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(332, 20)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(98, 21)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "你现在总的收入为："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(212, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "你现在总的支出为："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(592, 48)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "收支总计"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(492, 19)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(96, 21)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(442, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "余额为："
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 56)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "查询某天的收支统计"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(16, 20)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(128, 21)
        Me.DateTimePicker1.TabIndex = 6
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 140)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(160, 56)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "选中日期前一周收支统计"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(16, 24)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(128, 21)
        Me.DateTimePicker2.TabIndex = 8
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 215)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 56)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "选中日期前一月收支统计"
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Location = New System.Drawing.Point(16, 24)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(128, 21)
        Me.DateTimePicker3.TabIndex = 9
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Chart5)
        Me.GroupBox5.Controls.Add(Me.Chart4)
        Me.GroupBox5.Controls.Add(Me.Chart3)
        Me.GroupBox5.Controls.Add(Me.Chart2)
        Me.GroupBox5.Controls.Add(Me.Chart1)
        Me.GroupBox5.Location = New System.Drawing.Point(176, 64)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(424, 360)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "统计图表"
        '
        'Chart5
        '
        Me.Chart5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chart5.BackGradientEndColor = System.Drawing.Color.White
        Me.Chart5.BackGradientType = Dundas.Charting.WinControl.GradientType.DiagonalLeft
        Me.Chart5.BorderLineColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Me.Chart5.BorderLineStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        Me.Chart5.BorderSkin.FrameBackColor = System.Drawing.Color.CornflowerBlue
        Me.Chart5.BorderSkin.FrameBackGradientEndColor = System.Drawing.Color.CornflowerBlue
        Me.Chart5.BorderSkin.PageColor = System.Drawing.SystemColors.Control
        Me.Chart5.BorderSkin.SkinStyle = Dundas.Charting.WinControl.BorderSkinStyle.Emboss
        ChartArea1.Area3DStyle.Enable3D = True
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisX.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisX2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisX2.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisY.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisY2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.AxisY2.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea1.BackColor = System.Drawing.Color.White
        ChartArea1.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        ChartArea1.BorderStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        ChartArea1.Name = "Default"
        ChartArea1.ShadowOffset = 2
        Me.Chart5.ChartAreas.Add(ChartArea1)
        Legend1.BackColor = System.Drawing.Color.White
        Legend1.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Legend1.Name = "Default"
        Legend1.ShadowOffset = 2
        Me.Chart5.Legends.Add(Legend1)
        Me.Chart5.Location = New System.Drawing.Point(8, 24)
        Me.Chart5.Name = "Chart5"
        Me.Chart5.Palette = CType(12, Dundas.Charting.WinControl.ChartColorPalette)
        Series1.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Series1.Name = "Series1"
        Series1.ShadowOffset = 2
        Series1.ShowLabelAsValue = True
        Series1.XValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Series1.YValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Series2.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Series2.Name = "Series2"
        Series2.ShadowOffset = 2
        Series2.ShowLabelAsValue = True
        Series2.XValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Series2.YValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Me.Chart5.Series.Add(Series1)
        Me.Chart5.Series.Add(Series2)
        Me.Chart5.Size = New System.Drawing.Size(408, 312)
        Me.Chart5.TabIndex = 4
        Title1.Name = "Title1"
        Me.Chart5.Titles.Add(Title1)
        '
        'Chart4
        '
        Me.Chart4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chart4.BackGradientEndColor = System.Drawing.Color.White
        Me.Chart4.BackGradientType = Dundas.Charting.WinControl.GradientType.DiagonalLeft
        Me.Chart4.BorderLineColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Me.Chart4.BorderLineStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        Me.Chart4.BorderSkin.FrameBackColor = System.Drawing.Color.CornflowerBlue
        Me.Chart4.BorderSkin.FrameBackGradientEndColor = System.Drawing.Color.CornflowerBlue
        Me.Chart4.BorderSkin.PageColor = System.Drawing.SystemColors.Control
        Me.Chart4.BorderSkin.SkinStyle = Dundas.Charting.WinControl.BorderSkinStyle.Emboss
        ChartArea2.Area3DStyle.Enable3D = True
        ChartArea2.Area3DStyle.Light = Dundas.Charting.WinControl.LightStyle.Realistic
        ChartArea2.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisX.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisX2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisX2.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisY.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisY2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea2.AxisY2.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea2.BackColor = System.Drawing.Color.White
        ChartArea2.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        ChartArea2.BorderStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        ChartArea2.Name = "Default"
        ChartArea2.ShadowOffset = 2
        Me.Chart4.ChartAreas.Add(ChartArea2)
        Legend2.BackColor = System.Drawing.Color.White
        Legend2.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Legend2.Name = "Default"
        Legend2.ShadowOffset = 2
        Me.Chart4.Legends.Add(Legend2)
        Me.Chart4.Location = New System.Drawing.Point(8, 24)
        Me.Chart4.Name = "Chart4"
        Me.Chart4.Palette = CType(12, Dundas.Charting.WinControl.ChartColorPalette)
        Series3.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Series3.Name = "Series1"
        Series3.ShadowOffset = 2
        Series3.ShowLabelAsValue = True
        Series3.XValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Series3.YValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Series4.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Series4.Name = "Series2"
        Series4.ShadowOffset = 2
        Series4.ShowLabelAsValue = True
        Series4.XValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Series4.YValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Me.Chart4.Series.Add(Series3)
        Me.Chart4.Series.Add(Series4)
        Me.Chart4.Size = New System.Drawing.Size(408, 320)
        Me.Chart4.TabIndex = 3
        Title2.Name = "Title1"
        Me.Chart4.Titles.Add(Title2)
        '
        'Chart3
        '
        Me.Chart3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chart3.BackGradientEndColor = System.Drawing.Color.White
        Me.Chart3.BackGradientType = Dundas.Charting.WinControl.GradientType.DiagonalLeft
        Me.Chart3.BorderLineColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Me.Chart3.BorderLineStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        Me.Chart3.BorderSkin.FrameBackColor = System.Drawing.Color.CornflowerBlue
        Me.Chart3.BorderSkin.FrameBackGradientEndColor = System.Drawing.Color.CornflowerBlue
        Me.Chart3.BorderSkin.PageColor = System.Drawing.SystemColors.Control
        Me.Chart3.BorderSkin.SkinStyle = Dundas.Charting.WinControl.BorderSkinStyle.Emboss
        ChartArea3.Area3DStyle.Enable3D = True
        ChartArea3.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisX.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisX2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisX2.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisY.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisY2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea3.AxisY2.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea3.BackColor = System.Drawing.Color.Transparent
        ChartArea3.BorderColor = System.Drawing.Color.Transparent
        ChartArea3.BorderStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        ChartArea3.Name = "Default"
        Me.Chart3.ChartAreas.Add(ChartArea3)
        Legend3.BackColor = System.Drawing.Color.White
        Legend3.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Legend3.Name = "Default"
        Legend3.ShadowOffset = 2
        Me.Chart3.Legends.Add(Legend3)
        Me.Chart3.Location = New System.Drawing.Point(8, 24)
        Me.Chart3.Name = "Chart3"
        Me.Chart3.Palette = CType(12, Dundas.Charting.WinControl.ChartColorPalette)
        Series5.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Series5.ChartType = "Pie"
        Series5.CustomAttributes = "PieLabelStyle=Inside"
        Series5.Name = "Series1"
        Series5.ShadowOffset = 2
        Series5.ShowLabelAsValue = True
        Series5.XValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Series5.YValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Me.Chart3.Series.Add(Series5)
        Me.Chart3.Size = New System.Drawing.Size(408, 320)
        Me.Chart3.TabIndex = 2
        Title3.Name = "Title1"
        Me.Chart3.Titles.Add(Title3)
        '
        'Chart2
        '
        Me.Chart2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chart2.BackGradientEndColor = System.Drawing.Color.White
        Me.Chart2.BackGradientType = Dundas.Charting.WinControl.GradientType.DiagonalLeft
        Me.Chart2.BorderLineColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Me.Chart2.BorderLineStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        Me.Chart2.BorderSkin.FrameBackColor = System.Drawing.Color.CornflowerBlue
        Me.Chart2.BorderSkin.FrameBackGradientEndColor = System.Drawing.Color.CornflowerBlue
        Me.Chart2.BorderSkin.PageColor = System.Drawing.SystemColors.Control
        Me.Chart2.BorderSkin.SkinStyle = Dundas.Charting.WinControl.BorderSkinStyle.Emboss
        ChartArea4.Area3DStyle.Enable3D = True
        ChartArea4.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea4.AxisX.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea4.AxisX2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea4.AxisX2.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea4.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea4.AxisY.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea4.AxisY2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea4.AxisY2.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea4.BackColor = System.Drawing.Color.Transparent
        ChartArea4.BorderColor = System.Drawing.Color.Transparent
        ChartArea4.BorderStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        ChartArea4.Name = "Default"
        Me.Chart2.ChartAreas.Add(ChartArea4)
        Legend4.BackColor = System.Drawing.Color.White
        Legend4.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Legend4.Name = "Default"
        Legend4.ShadowOffset = 2
        Me.Chart2.Legends.Add(Legend4)
        Me.Chart2.Location = New System.Drawing.Point(16, 24)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Palette = CType(12, Dundas.Charting.WinControl.ChartColorPalette)
        Series6.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Series6.ChartType = "Pie"
        Series6.Name = "Series1"
        Series6.ShadowOffset = 2
        Series6.ShowLabelAsValue = True
        Series6.XValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Series6.YValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Series7.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Series7.ChartType = "Pie"
        Series7.Name = "Series2"
        Series7.ShadowOffset = 2
        Series7.ShowLabelAsValue = True
        Series7.XValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Series7.YValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Me.Chart2.Series.Add(Series6)
        Me.Chart2.Series.Add(Series7)
        Me.Chart2.Size = New System.Drawing.Size(400, 320)
        Me.Chart2.TabIndex = 1
        Title4.Name = "Title1"
        Me.Chart2.Titles.Add(Title4)
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chart1.BackGradientEndColor = System.Drawing.Color.White
        Me.Chart1.BackGradientType = Dundas.Charting.WinControl.GradientType.DiagonalLeft
        Me.Chart1.BorderLineColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Me.Chart1.BorderLineStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        Me.Chart1.BorderSkin.FrameBackColor = System.Drawing.Color.CornflowerBlue
        Me.Chart1.BorderSkin.FrameBackGradientEndColor = System.Drawing.Color.CornflowerBlue
        Me.Chart1.BorderSkin.PageColor = System.Drawing.SystemColors.Control
        Me.Chart1.BorderSkin.SkinStyle = Dundas.Charting.WinControl.BorderSkinStyle.Emboss
        ChartArea5.Area3DStyle.Enable3D = True
        ChartArea5.AxisX.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea5.AxisX.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea5.AxisX2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea5.AxisX2.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea5.AxisY.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea5.AxisY.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea5.AxisY2.MajorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea5.AxisY2.MinorGrid.LineColor = System.Drawing.Color.Silver
        ChartArea5.BackColor = System.Drawing.Color.Transparent
        ChartArea5.BorderColor = System.Drawing.Color.Transparent
        ChartArea5.BorderStyle = Dundas.Charting.WinControl.ChartDashStyle.Solid
        ChartArea5.Name = "Default"
        Me.Chart1.ChartAreas.Add(ChartArea5)
        Legend5.BackColor = System.Drawing.Color.White
        Legend5.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Legend5.Name = "Default"
        Legend5.ShadowOffset = 2
        Me.Chart1.Legends.Add(Legend5)
        Me.Chart1.Location = New System.Drawing.Point(16, 24)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = CType(12, Dundas.Charting.WinControl.ChartColorPalette)
        Series8.BorderColor = System.Drawing.Color.FromArgb(26, 59, 105)
        Series8.ChartType = "Pie"
        Series8.Name = "Series1"
        Series8.ShadowOffset = 2
        Series8.ShowLabelAsValue = True
        Series8.XValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Series8.YValueType = Dundas.Charting.WinControl.ChartValueTypes.Double
        Me.Chart1.Series.Add(Series8)
        Me.Chart1.Size = New System.Drawing.Size(392, 328)
        Me.Chart1.TabIndex = 0
        Title5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title5.Name = "Title1"
        Title5.Text = "收入与支出比较"
        Me.Chart1.Titles.Add(Title5)
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Button1)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 292)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(160, 56)
        Me.GroupBox6.TabIndex = 11
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "收入分类分析"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(40, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "开始分析"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Button2)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 366)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(160, 56)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "支出分类分析"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(41, 21)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 24)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "开始分析"
        '
        'Sstat
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(608, 437)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox7)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Sstat"
        Me.ShowInTaskbar = False
        Me.Text = "统计分析"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.Chart5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
