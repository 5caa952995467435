<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label115 = New System.Windows.Forms.Label
        Me.T145 = New System.Windows.Forms.NumericUpDown
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.T144 = New System.Windows.Forms.ComboBox
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.T121 = New System.Windows.Forms.CheckBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.T122 = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label80 = New System.Windows.Forms.Label
        Me.T123 = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.T124 = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.T125 = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.T126 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button11 = New System.Windows.Forms.Button
        Me.T4 = New System.Windows.Forms.TextBox
        Me.T15 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.T7 = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.T6 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.T5 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.T14 = New System.Windows.Forms.TextBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Label91 = New System.Windows.Forms.Label
        Me.T57 = New System.Windows.Forms.CheckBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.T58 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label61 = New System.Windows.Forms.Label
        Me.T59 = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.T60 = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.T61 = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.T62 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.T2 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.T3 = New System.Windows.Forms.TextBox
        Me.B2 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.T43 = New System.Windows.Forms.TextBox
        Me.T8 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.T42 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.T13 = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.T16 = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.B4 = New System.Windows.Forms.Button
        Me.T17 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.T20 = New System.Windows.Forms.TextBox
        Me.B21 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.T23 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.T24 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.T25 = New System.Windows.Forms.TextBox
        Me.B26 = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.T28 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.T29 = New System.Windows.Forms.TextBox
        Me.T22 = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.T141 = New System.Windows.Forms.CheckBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.T100 = New System.Windows.Forms.ComboBox
        Me.T102 = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.T83 = New System.Windows.Forms.Button
        Me.T77 = New System.Windows.Forms.Button
        Me.Label86 = New System.Windows.Forms.Label
        Me.T101 = New System.Windows.Forms.TextBox
        Me.T76 = New System.Windows.Forms.CheckBox
        Me.T82 = New System.Windows.Forms.CheckBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.T86 = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.T87 = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.T80 = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.T81 = New System.Windows.Forms.TextBox
        Me.T79 = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.T78 = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.T143 = New System.Windows.Forms.CheckBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.T142 = New System.Windows.Forms.CheckBox
        Me.T127 = New System.Windows.Forms.CheckBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.T128 = New System.Windows.Forms.TextBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label85 = New System.Windows.Forms.Label
        Me.T129 = New System.Windows.Forms.TextBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.T130 = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.T131 = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.T132 = New System.Windows.Forms.TextBox
        Me.T94 = New System.Windows.Forms.CheckBox
        Me.T93 = New System.Windows.Forms.CheckBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.T118 = New System.Windows.Forms.CheckBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.T104 = New System.Windows.Forms.TextBox
        Me.T103 = New System.Windows.Forms.Button
        Me.T52 = New System.Windows.Forms.NumericUpDown
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.T67 = New System.Windows.Forms.TextBox
        Me.T72 = New System.Windows.Forms.Button
        Me.Label48 = New System.Windows.Forms.Label
        Me.T68 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.T69 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.T9 = New System.Windows.Forms.TextBox
        Me.T10 = New System.Windows.Forms.Button
        Me.Label56 = New System.Windows.Forms.Label
        Me.T11 = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.T12 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.T45 = New System.Windows.Forms.TextBox
        Me.T32 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.T33 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.T27 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.T50 = New System.Windows.Forms.TextBox
        Me.T51 = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.T70 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.T71 = New System.Windows.Forms.TextBox
        Me.T98 = New System.Windows.Forms.ComboBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.T65 = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.T66 = New System.Windows.Forms.TextBox
        Me.T64 = New System.Windows.Forms.Button
        Me.T63 = New System.Windows.Forms.CheckBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.T55 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.T56 = New System.Windows.Forms.TextBox
        Me.T54 = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.T53 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.T49 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.T48 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.T47 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.T46 = New System.Windows.Forms.CheckBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.T133 = New System.Windows.Forms.CheckBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.T134 = New System.Windows.Forms.TextBox
        Me.Button13 = New System.Windows.Forms.Button
        Me.Label98 = New System.Windows.Forms.Label
        Me.T135 = New System.Windows.Forms.TextBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.T136 = New System.Windows.Forms.TextBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.T137 = New System.Windows.Forms.TextBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.T138 = New System.Windows.Forms.TextBox
        Me.T117 = New System.Windows.Forms.CheckBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.T108 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.T109 = New System.Windows.Forms.TextBox
        Me.T110 = New System.Windows.Forms.Button
        Me.Label65 = New System.Windows.Forms.Label
        Me.T111 = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.T112 = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.T113 = New System.Windows.Forms.TextBox
        Me.T114 = New System.Windows.Forms.Button
        Me.Label70 = New System.Windows.Forms.Label
        Me.T115 = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.T116 = New System.Windows.Forms.TextBox
        Me.T107 = New System.Windows.Forms.ComboBox
        Me.T106 = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.T105 = New System.Windows.Forms.CheckBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.TJ35 = New System.Windows.Forms.ComboBox
        Me.TJ42 = New System.Windows.Forms.CheckBox
        Me.TJ45 = New System.Windows.Forms.ComboBox
        Me.TJ44 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.TJ43 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.TJ0 = New System.Windows.Forms.TextBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.TJ12 = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TJ1 = New System.Windows.Forms.TextBox
        Me.TJ13 = New System.Windows.Forms.Button
        Me.TJ22 = New System.Windows.Forms.TextBox
        Me.TJ15 = New System.Windows.Forms.TextBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TJ23 = New System.Windows.Forms.TextBox
        Me.TJ14 = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TJ16 = New System.Windows.Forms.TextBox
        Me.TJ18 = New System.Windows.Forms.NumericUpDown
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TJ17 = New System.Windows.Forms.TextBox
        Me.TJ19 = New System.Windows.Forms.NumericUpDown
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TJ21 = New System.Windows.Forms.Button
        Me.TJ20 = New System.Windows.Forms.NumericUpDown
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label109 = New System.Windows.Forms.Label
        Me.Button14 = New System.Windows.Forms.Button
        Me.TJ24 = New System.Windows.Forms.CheckBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.TJ38 = New System.Windows.Forms.TextBox
        Me.TJ25 = New System.Windows.Forms.TextBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.TJ26 = New System.Windows.Forms.Button
        Me.TJ39 = New System.Windows.Forms.TextBox
        Me.TJ28 = New System.Windows.Forms.TextBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.TJ36 = New System.Windows.Forms.CheckBox
        Me.TJ27 = New System.Windows.Forms.TextBox
        Me.TJ40 = New System.Windows.Forms.TextBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.TJ41 = New System.Windows.Forms.TextBox
        Me.TJ37 = New System.Windows.Forms.TextBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnMove = New System.Windows.Forms.Button
        Me.btnDown = New System.Windows.Forms.Button
        Me.btnUp = New System.Windows.Forms.Button
        Me.DbDataSet = New 全能抽奖软件.dbDataSet
        Me.JiangxiangBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.JiangxiangTableAdapter = New 全能抽奖软件.dbDataSetTableAdapters.jiangxiangTableAdapter
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.Label37 = New System.Windows.Forms.Label
        Me.LZhuangTai = New System.Windows.Forms.Label
        Me.T119a = New System.Windows.Forms.RadioButton
        Me.T119b = New System.Windows.Forms.RadioButton
        Me.Button6 = New System.Windows.Forms.Button
        Me.T146 = New System.Windows.Forms.CheckBox
        Me.T147 = New System.Windows.Forms.CheckBox
        Me.T148 = New System.Windows.Forms.CheckBox
        Me.T149 = New System.Windows.Forms.CheckBox
        Me.T150 = New System.Windows.Forms.CheckBox
        Me.T151 = New System.Windows.Forms.CheckBox
        Me.T152 = New System.Windows.Forms.CheckBox
        Me.T153 = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.T145, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.T102, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.T52, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.TJ18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TJ19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TJ20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DbDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JiangxiangBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(8, 34)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(917, 256)
        Me.TabControl1.TabIndex = 133
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.T147)
        Me.TabPage1.Controls.Add(Me.T146)
        Me.TabPage1.Controls.Add(Me.Label115)
        Me.TabPage1.Controls.Add(Me.T145)
        Me.TabPage1.Controls.Add(Me.Label116)
        Me.TabPage1.Controls.Add(Me.Label114)
        Me.TabPage1.Controls.Add(Me.T144)
        Me.TabPage1.Controls.Add(Me.Label113)
        Me.TabPage1.Controls.Add(Me.Label112)
        Me.TabPage1.Controls.Add(Me.Label110)
        Me.TabPage1.Controls.Add(Me.T121)
        Me.TabPage1.Controls.Add(Me.Label75)
        Me.TabPage1.Controls.Add(Me.T122)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.Label80)
        Me.TabPage1.Controls.Add(Me.T123)
        Me.TabPage1.Controls.Add(Me.Label81)
        Me.TabPage1.Controls.Add(Me.T124)
        Me.TabPage1.Controls.Add(Me.Label82)
        Me.TabPage1.Controls.Add(Me.T125)
        Me.TabPage1.Controls.Add(Me.Label83)
        Me.TabPage1.Controls.Add(Me.T126)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Button11)
        Me.TabPage1.Controls.Add(Me.T4)
        Me.TabPage1.Controls.Add(Me.T15)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.T7)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.T6)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.T5)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.T14)
        Me.TabPage1.Controls.Add(Me.Button10)
        Me.TabPage1.Controls.Add(Me.Button9)
        Me.TabPage1.Controls.Add(Me.Label91)
        Me.TabPage1.Controls.Add(Me.T57)
        Me.TabPage1.Controls.Add(Me.Label60)
        Me.TabPage1.Controls.Add(Me.T58)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.Label61)
        Me.TabPage1.Controls.Add(Me.T59)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.T60)
        Me.TabPage1.Controls.Add(Me.Label63)
        Me.TabPage1.Controls.Add(Me.T61)
        Me.TabPage1.Controls.Add(Me.Label64)
        Me.TabPage1.Controls.Add(Me.T62)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.T2)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.T3)
        Me.TabPage1.Controls.Add(Me.B2)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.T43)
        Me.TabPage1.Controls.Add(Me.T8)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.T42)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.T13)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.T16)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.B4)
        Me.TabPage1.Controls.Add(Me.T17)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.T20)
        Me.TabPage1.Controls.Add(Me.B21)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.T23)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.T24)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.T25)
        Me.TabPage1.Controls.Add(Me.B26)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.T28)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.T29)
        Me.TabPage1.Controls.Add(Me.T22)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(909, 230)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "基础设置"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(840, 91)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(17, 12)
        Me.Label115.TabIndex = 304
        Me.Label115.Text = "秒"
        '
        'T145
        '
        Me.T145.Location = New System.Drawing.Point(786, 89)
        Me.T145.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.T145.Name = "T145"
        Me.T145.Size = New System.Drawing.Size(45, 21)
        Me.T145.TabIndex = 303
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(679, 93)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(101, 12)
        Me.Label116.TabIndex = 302
        Me.Label116.Text = "抽奖保护时间间隔"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(675, 38)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(53, 12)
        Me.Label114.TabIndex = 301
        Me.Label114.Text = "滚动名单"
        '
        'T144
        '
        Me.T144.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.T144.FormattingEnabled = True
        Me.T144.Items.AddRange(New Object() {"全部", "剩余"})
        Me.T144.Location = New System.Drawing.Point(734, 33)
        Me.T144.Name = "T144"
        Me.T144.Size = New System.Drawing.Size(120, 20)
        Me.T144.TabIndex = 300
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(616, 64)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(185, 12)
        Me.Label113.TabIndex = 299
        Me.Label113.Text = "（左距留空为居中，单位：像素）"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(547, 9)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(125, 12)
        Me.Label112.TabIndex = 298
        Me.Label112.Text = "（数字越小速度越快）"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(669, 210)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(185, 12)
        Me.Label110.TabIndex = 297
        Me.Label110.Text = "（左距留空为居中，单位：像素）"
        '
        'T121
        '
        Me.T121.AutoSize = True
        Me.T121.Location = New System.Drawing.Point(12, 205)
        Me.T121.Name = "T121"
        Me.T121.Size = New System.Drawing.Size(72, 16)
        Me.T121.TabIndex = 296
        Me.T121.Text = "显示logo"
        Me.T121.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(108, 208)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(53, 12)
        Me.Label75.TabIndex = 285
        Me.Label75.Text = "Logo图片"
        '
        'T122
        '
        Me.T122.Location = New System.Drawing.Point(167, 203)
        Me.T122.Name = "T122"
        Me.T122.Size = New System.Drawing.Size(103, 21)
        Me.T122.TabIndex = 286
        '
        'Button7
        '
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(276, 202)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(25, 25)
        Me.Button7.TabIndex = 287
        Me.ToolTip1.SetToolTip(Me.Button7, "设置抽奖按钮开始时显示的图片")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(316, 210)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(29, 12)
        Me.Label80.TabIndex = 288
        Me.Label80.Text = "宽度"
        '
        'T123
        '
        Me.T123.Location = New System.Drawing.Point(351, 206)
        Me.T123.Name = "T123"
        Me.T123.Size = New System.Drawing.Size(42, 21)
        Me.T123.TabIndex = 289
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(402, 209)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(29, 12)
        Me.Label81.TabIndex = 290
        Me.Label81.Text = "高度"
        '
        'T124
        '
        Me.T124.Location = New System.Drawing.Point(434, 205)
        Me.T124.Name = "T124"
        Me.T124.Size = New System.Drawing.Size(42, 21)
        Me.T124.TabIndex = 291
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(487, 210)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(29, 12)
        Me.Label82.TabIndex = 292
        Me.Label82.Text = "上距"
        '
        'T125
        '
        Me.T125.Location = New System.Drawing.Point(522, 205)
        Me.T125.Name = "T125"
        Me.T125.Size = New System.Drawing.Size(42, 21)
        Me.T125.TabIndex = 293
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(570, 209)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(29, 12)
        Me.Label83.TabIndex = 294
        Me.Label83.Text = "左距"
        '
        'T126
        '
        Me.T126.Location = New System.Drawing.Point(605, 204)
        Me.T126.Name = "T126"
        Me.T126.Size = New System.Drawing.Size(42, 21)
        Me.T126.TabIndex = 295
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(522, 146)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 12)
        Me.Label7.TabIndex = 195
        Me.Label7.Text = "开始启动音乐"
        '
        'Button11
        '
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(757, 139)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(25, 25)
        Me.Button11.TabIndex = 194
        Me.ToolTip1.SetToolTip(Me.Button11, "设置开启抽奖页面播放的音乐")
        Me.Button11.UseVisualStyleBackColor = True
        '
        'T4
        '
        Me.T4.Location = New System.Drawing.Point(603, 142)
        Me.T4.Name = "T4"
        Me.T4.Size = New System.Drawing.Size(141, 21)
        Me.T4.TabIndex = 193
        '
        'T15
        '
        Me.T15.Location = New System.Drawing.Point(492, 7)
        Me.T15.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.T15.Name = "T15"
        Me.T15.Size = New System.Drawing.Size(45, 21)
        Me.T15.TabIndex = 192
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(672, 117)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "位"
        '
        'T7
        '
        Me.T7.Location = New System.Drawing.Point(618, 115)
        Me.T7.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.T7.Name = "T7"
        Me.T7.Size = New System.Drawing.Size(45, 21)
        Me.T7.TabIndex = 190
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(573, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 189
        Me.Label5.Text = "位到第"
        '
        'T6
        '
        Me.T6.Location = New System.Drawing.Point(520, 115)
        Me.T6.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.T6.Name = "T6"
        Me.T6.Size = New System.Drawing.Size(45, 21)
        Me.T6.TabIndex = 188
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(486, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 182
        Me.Label4.Text = "从第"
        '
        'T5
        '
        Me.T5.AutoSize = True
        Me.T5.Location = New System.Drawing.Point(390, 120)
        Me.T5.Name = "T5"
        Me.T5.Size = New System.Drawing.Size(84, 16)
        Me.T5.TabIndex = 181
        Me.T5.Text = "隐藏号码位"
        Me.T5.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(307, 183)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 180
        Me.Label3.Text = "停止图片"
        '
        'T14
        '
        Me.T14.Location = New System.Drawing.Point(366, 178)
        Me.T14.Name = "T14"
        Me.T14.Size = New System.Drawing.Size(103, 21)
        Me.T14.TabIndex = 178
        '
        'Button10
        '
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(475, 174)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(25, 25)
        Me.Button10.TabIndex = 179
        Me.ToolTip1.SetToolTip(Me.Button10, "设置抽奖按钮停止时显示的图片")
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(452, 140)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(25, 25)
        Me.Button9.TabIndex = 177
        Me.ToolTip1.SetToolTip(Me.Button9, "设置中奖时播放的音乐")
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(676, 9)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(53, 12)
        Me.Label91.TabIndex = 176
        Me.Label91.Text = "出奖方式"
        '
        'T57
        '
        Me.T57.AutoSize = True
        Me.T57.Location = New System.Drawing.Point(12, 179)
        Me.T57.Name = "T57"
        Me.T57.Size = New System.Drawing.Size(96, 16)
        Me.T57.TabIndex = 175
        Me.T57.Text = "显示抽奖按钮"
        Me.T57.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(108, 181)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(53, 12)
        Me.Label60.TabIndex = 116
        Me.Label60.Text = "开始图片"
        '
        'T58
        '
        Me.T58.Location = New System.Drawing.Point(167, 176)
        Me.T58.Name = "T58"
        Me.T58.Size = New System.Drawing.Size(103, 21)
        Me.T58.TabIndex = 117
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(276, 175)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(25, 25)
        Me.Button4.TabIndex = 118
        Me.ToolTip1.SetToolTip(Me.Button4, "设置抽奖按钮开始时显示的图片")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(518, 180)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(29, 12)
        Me.Label61.TabIndex = 119
        Me.Label61.Text = "宽度"
        '
        'T59
        '
        Me.T59.Location = New System.Drawing.Point(553, 176)
        Me.T59.Name = "T59"
        Me.T59.Size = New System.Drawing.Size(42, 21)
        Me.T59.TabIndex = 120
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(604, 179)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(29, 12)
        Me.Label62.TabIndex = 121
        Me.Label62.Text = "高度"
        '
        'T60
        '
        Me.T60.Location = New System.Drawing.Point(636, 175)
        Me.T60.Name = "T60"
        Me.T60.Size = New System.Drawing.Size(42, 21)
        Me.T60.TabIndex = 122
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(689, 180)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(29, 12)
        Me.Label63.TabIndex = 123
        Me.Label63.Text = "上距"
        '
        'T61
        '
        Me.T61.Location = New System.Drawing.Point(724, 175)
        Me.T61.Name = "T61"
        Me.T61.Size = New System.Drawing.Size(42, 21)
        Me.T61.TabIndex = 124
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(772, 179)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(29, 12)
        Me.Label64.TabIndex = 125
        Me.Label64.Text = "左距"
        '
        'T62
        '
        Me.T62.Location = New System.Drawing.Point(807, 174)
        Me.T62.Name = "T62"
        Me.T62.Size = New System.Drawing.Size(42, 21)
        Me.T62.TabIndex = 126
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.Label20.Location = New System.Drawing.Point(10, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 12)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "软件运行方式"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(71, 91)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(248, 21)
        Me.TextBox1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 93)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "背景图片"
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(329, 89)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 25)
        Me.Button1.TabIndex = 2
        Me.Button1.UseVisualStyleBackColor = True
        '
        'T2
        '
        Me.T2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.T2.FormattingEnabled = True
        Me.T2.Items.AddRange(New Object() {"自适应", "正常", "平铺", "居中", "拉伸"})
        Me.T2.Location = New System.Drawing.Point(390, 91)
        Me.T2.Name = "T2"
        Me.T2.Size = New System.Drawing.Size(68, 20)
        Me.T2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "抽奖名单"
        '
        'T3
        '
        Me.T3.BackColor = System.Drawing.Color.PaleTurquoise
        Me.T3.Location = New System.Drawing.Point(71, 117)
        Me.T3.Name = "T3"
        Me.T3.Size = New System.Drawing.Size(248, 21)
        Me.T3.TabIndex = 5
        '
        'B2
        '
        Me.B2.Image = CType(resources.GetObject("B2.Image"), System.Drawing.Image)
        Me.B2.Location = New System.Drawing.Point(329, 115)
        Me.B2.Name = "B2"
        Me.B2.Size = New System.Drawing.Size(25, 25)
        Me.B2.TabIndex = 6
        Me.B2.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(237, 150)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "中奖音乐"
        '
        'T43
        '
        Me.T43.Location = New System.Drawing.Point(354, 8)
        Me.T43.Name = "T43"
        Me.T43.Size = New System.Drawing.Size(42, 21)
        Me.T43.TabIndex = 115
        '
        'T8
        '
        Me.T8.Location = New System.Drawing.Point(298, 143)
        Me.T8.Name = "T8"
        Me.T8.Size = New System.Drawing.Size(141, 21)
        Me.T8.TabIndex = 16
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(333, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(17, 12)
        Me.Label31.TabIndex = 114
        Me.Label31.Text = "高"
        '
        'T42
        '
        Me.T42.Location = New System.Drawing.Point(287, 8)
        Me.T42.Name = "T42"
        Me.T42.Size = New System.Drawing.Size(42, 21)
        Me.T42.TabIndex = 113
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(267, 13)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(17, 12)
        Me.Label44.TabIndex = 112
        Me.Label44.Text = "宽"
        '
        'T13
        '
        Me.T13.AutoSize = True
        Me.T13.Location = New System.Drawing.Point(189, 12)
        Me.T13.Name = "T13"
        Me.T13.Size = New System.Drawing.Size(72, 16)
        Me.T13.TabIndex = 37
        Me.T13.Text = "全屏运行"
        Me.T13.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(412, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 12)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "抽奖滚动速度"
        '
        'T16
        '
        Me.T16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.T16.FormattingEnabled = True
        Me.T16.Items.AddRange(New Object() {"不允许重复中奖", "允许重复中奖"})
        Me.T16.Location = New System.Drawing.Point(735, 4)
        Me.T16.Name = "T16"
        Me.T16.Size = New System.Drawing.Size(120, 20)
        Me.T16.TabIndex = 42
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(13, 147)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 12)
        Me.Label23.TabIndex = 43
        Me.Label23.Text = "滚动音乐"
        '
        'B4
        '
        Me.B4.Image = CType(resources.GetObject("B4.Image"), System.Drawing.Image)
        Me.B4.Location = New System.Drawing.Point(189, 141)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(25, 25)
        Me.B4.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.B4, "设置抽奖滚动时播放的音乐")
        Me.B4.UseVisualStyleBackColor = True
        '
        'T17
        '
        Me.T17.Location = New System.Drawing.Point(68, 143)
        Me.T17.Name = "T17"
        Me.T17.Size = New System.Drawing.Size(115, 21)
        Me.T17.TabIndex = 45
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(63, 44)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 12)
        Me.Label25.TabIndex = 50
        Me.Label25.Text = "主标题"
        '
        'T20
        '
        Me.T20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T20.Location = New System.Drawing.Point(110, 41)
        Me.T20.Name = "T20"
        Me.T20.Size = New System.Drawing.Size(274, 21)
        Me.T20.TabIndex = 51
        '
        'B21
        '
        Me.B21.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.B21.Image = CType(resources.GetObject("B21.Image"), System.Drawing.Image)
        Me.B21.Location = New System.Drawing.Point(394, 38)
        Me.B21.Name = "B21"
        Me.B21.Size = New System.Drawing.Size(25, 25)
        Me.B21.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.B21, "设置抽奖页面主标题的字体")
        Me.B21.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(438, 42)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 12)
        Me.Label27.TabIndex = 57
        Me.Label27.Text = "上距"
        '
        'T23
        '
        Me.T23.Location = New System.Drawing.Point(473, 38)
        Me.T23.Name = "T23"
        Me.T23.Size = New System.Drawing.Size(42, 21)
        Me.T23.TabIndex = 58
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(521, 41)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 12)
        Me.Label26.TabIndex = 59
        Me.Label26.Text = "左距"
        '
        'T24
        '
        Me.T24.Location = New System.Drawing.Point(556, 39)
        Me.T24.Name = "T24"
        Me.T24.Size = New System.Drawing.Size(42, 21)
        Me.T24.TabIndex = 60
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(63, 68)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(41, 12)
        Me.Label30.TabIndex = 61
        Me.Label30.Text = "副标题"
        '
        'T25
        '
        Me.T25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T25.Location = New System.Drawing.Point(110, 66)
        Me.T25.Name = "T25"
        Me.T25.Size = New System.Drawing.Size(274, 21)
        Me.T25.TabIndex = 62
        '
        'B26
        '
        Me.B26.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.B26.Image = CType(resources.GetObject("B26.Image"), System.Drawing.Image)
        Me.B26.Location = New System.Drawing.Point(394, 63)
        Me.B26.Name = "B26"
        Me.B26.Size = New System.Drawing.Size(25, 25)
        Me.B26.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.B26, "设置抽奖页面副标题的字体")
        Me.B26.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(438, 67)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 12)
        Me.Label29.TabIndex = 65
        Me.Label29.Text = "上距"
        '
        'T28
        '
        Me.T28.Location = New System.Drawing.Point(473, 63)
        Me.T28.Name = "T28"
        Me.T28.Size = New System.Drawing.Size(42, 21)
        Me.T28.TabIndex = 66
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(521, 66)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 12)
        Me.Label28.TabIndex = 67
        Me.Label28.Text = "左距"
        '
        'T29
        '
        Me.T29.Location = New System.Drawing.Point(556, 64)
        Me.T29.Name = "T29"
        Me.T29.Size = New System.Drawing.Size(42, 21)
        Me.T29.TabIndex = 68
        '
        'T22
        '
        Me.T22.AutoSize = True
        Me.T22.Location = New System.Drawing.Point(92, 12)
        Me.T22.Name = "T22"
        Me.T22.Size = New System.Drawing.Size(96, 16)
        Me.T22.TabIndex = 69
        Me.T22.Text = "启动自动运行"
        Me.T22.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.T141)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.T100)
        Me.TabPage3.Controls.Add(Me.T102)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.T83)
        Me.TabPage3.Controls.Add(Me.T77)
        Me.TabPage3.Controls.Add(Me.Label86)
        Me.TabPage3.Controls.Add(Me.T101)
        Me.TabPage3.Controls.Add(Me.T76)
        Me.TabPage3.Controls.Add(Me.T82)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.T86)
        Me.TabPage3.Controls.Add(Me.Label72)
        Me.TabPage3.Controls.Add(Me.T87)
        Me.TabPage3.Controls.Add(Me.Label76)
        Me.TabPage3.Controls.Add(Me.T80)
        Me.TabPage3.Controls.Add(Me.Label77)
        Me.TabPage3.Controls.Add(Me.T81)
        Me.TabPage3.Controls.Add(Me.T79)
        Me.TabPage3.Controls.Add(Me.Label78)
        Me.TabPage3.Controls.Add(Me.T78)
        Me.TabPage3.Controls.Add(Me.Label79)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(909, 230)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "提示设置"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'T141
        '
        Me.T141.AutoSize = True
        Me.T141.Location = New System.Drawing.Point(697, 23)
        Me.T141.Name = "T141"
        Me.T141.Size = New System.Drawing.Size(120, 16)
        Me.T141.TabIndex = 273
        Me.T141.Text = "超过30条自动关闭"
        Me.T141.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(489, 24)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 12)
        Me.Label39.TabIndex = 272
        Me.Label39.Text = "滚动方向"
        '
        'T100
        '
        Me.T100.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.T100.FormattingEnabled = True
        Me.T100.Items.AddRange(New Object() {"水平右到左滚动", "垂直下到上滚动"})
        Me.T100.Location = New System.Drawing.Point(550, 21)
        Me.T100.Name = "T100"
        Me.T100.Size = New System.Drawing.Size(120, 20)
        Me.T100.TabIndex = 271
        '
        'T102
        '
        Me.T102.Location = New System.Drawing.Point(640, 46)
        Me.T102.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.T102.Name = "T102"
        Me.T102.Size = New System.Drawing.Size(45, 21)
        Me.T102.TabIndex = 270
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(22, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(137, 12)
        Me.Label8.TabIndex = 269
        Me.Label8.Text = "中奖列表开始显示文字："
        '
        'T83
        '
        Me.T83.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.T83.Image = CType(resources.GetObject("T83.Image"), System.Drawing.Image)
        Me.T83.Location = New System.Drawing.Point(138, 73)
        Me.T83.Name = "T83"
        Me.T83.Size = New System.Drawing.Size(25, 25)
        Me.T83.TabIndex = 268
        Me.ToolTip1.SetToolTip(Me.T83, "设置抽奖状态字体")
        Me.T83.UseVisualStyleBackColor = True
        '
        'T77
        '
        Me.T77.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.T77.Image = CType(resources.GetObject("T77.Image"), System.Drawing.Image)
        Me.T77.Location = New System.Drawing.Point(138, 21)
        Me.T77.Name = "T77"
        Me.T77.Size = New System.Drawing.Size(25, 25)
        Me.T77.TabIndex = 267
        Me.ToolTip1.SetToolTip(Me.T77, "设置中奖列表字体")
        Me.T77.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(575, 49)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(65, 12)
        Me.Label86.TabIndex = 262
        Me.Label86.Text = "滚动速度："
        '
        'T101
        '
        Me.T101.Location = New System.Drawing.Point(163, 45)
        Me.T101.Name = "T101"
        Me.T101.Size = New System.Drawing.Size(406, 21)
        Me.T101.TabIndex = 263
        '
        'T76
        '
        Me.T76.AutoSize = True
        Me.T76.Location = New System.Drawing.Point(15, 27)
        Me.T76.Name = "T76"
        Me.T76.Size = New System.Drawing.Size(120, 16)
        Me.T76.TabIndex = 239
        Me.T76.Text = "是否显示中奖列表"
        Me.T76.UseVisualStyleBackColor = True
        '
        'T82
        '
        Me.T82.AutoSize = True
        Me.T82.Location = New System.Drawing.Point(15, 78)
        Me.T82.Name = "T82"
        Me.T82.Size = New System.Drawing.Size(120, 16)
        Me.T82.TabIndex = 238
        Me.T82.Text = "是否显示抽奖状态"
        Me.T82.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(169, 78)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(29, 12)
        Me.Label38.TabIndex = 234
        Me.Label38.Text = "上距"
        '
        'T86
        '
        Me.T86.Location = New System.Drawing.Point(204, 74)
        Me.T86.Name = "T86"
        Me.T86.Size = New System.Drawing.Size(42, 21)
        Me.T86.TabIndex = 235
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(252, 77)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(29, 12)
        Me.Label72.TabIndex = 236
        Me.Label72.Text = "左距"
        '
        'T87
        '
        Me.T87.Location = New System.Drawing.Point(287, 75)
        Me.T87.Name = "T87"
        Me.T87.Size = New System.Drawing.Size(42, 21)
        Me.T87.TabIndex = 237
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(310, 25)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(29, 12)
        Me.Label76.TabIndex = 223
        Me.Label76.Text = "上距"
        '
        'T80
        '
        Me.T80.Location = New System.Drawing.Point(345, 21)
        Me.T80.Name = "T80"
        Me.T80.Size = New System.Drawing.Size(42, 21)
        Me.T80.TabIndex = 224
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(393, 24)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(29, 12)
        Me.Label77.TabIndex = 225
        Me.Label77.Text = "左距"
        '
        'T81
        '
        Me.T81.Location = New System.Drawing.Point(428, 22)
        Me.T81.Name = "T81"
        Me.T81.Size = New System.Drawing.Size(42, 21)
        Me.T81.TabIndex = 226
        '
        'T79
        '
        Me.T79.Location = New System.Drawing.Point(256, 22)
        Me.T79.Name = "T79"
        Me.T79.Size = New System.Drawing.Size(42, 21)
        Me.T79.TabIndex = 222
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(235, 26)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(17, 12)
        Me.Label78.TabIndex = 221
        Me.Label78.Text = "高"
        '
        'T78
        '
        Me.T78.Location = New System.Drawing.Point(189, 22)
        Me.T78.Name = "T78"
        Me.T78.Size = New System.Drawing.Size(42, 21)
        Me.T78.TabIndex = 220
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(169, 27)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(17, 12)
        Me.Label79.TabIndex = 219
        Me.Label79.Text = "宽"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.T153)
        Me.TabPage2.Controls.Add(Me.T152)
        Me.TabPage2.Controls.Add(Me.T151)
        Me.TabPage2.Controls.Add(Me.T150)
        Me.TabPage2.Controls.Add(Me.T143)
        Me.TabPage2.Controls.Add(Me.Label102)
        Me.TabPage2.Controls.Add(Me.T142)
        Me.TabPage2.Controls.Add(Me.T127)
        Me.TabPage2.Controls.Add(Me.Label84)
        Me.TabPage2.Controls.Add(Me.T128)
        Me.TabPage2.Controls.Add(Me.Button8)
        Me.TabPage2.Controls.Add(Me.Label85)
        Me.TabPage2.Controls.Add(Me.T129)
        Me.TabPage2.Controls.Add(Me.Label87)
        Me.TabPage2.Controls.Add(Me.T130)
        Me.TabPage2.Controls.Add(Me.Label88)
        Me.TabPage2.Controls.Add(Me.T131)
        Me.TabPage2.Controls.Add(Me.Label89)
        Me.TabPage2.Controls.Add(Me.T132)
        Me.TabPage2.Controls.Add(Me.T94)
        Me.TabPage2.Controls.Add(Me.T93)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.T118)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.T104)
        Me.TabPage2.Controls.Add(Me.T103)
        Me.TabPage2.Controls.Add(Me.T52)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.TabPage2.Controls.Add(Me.T67)
        Me.TabPage2.Controls.Add(Me.T72)
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.TabPage2.Controls.Add(Me.T68)
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.TabPage2.Controls.Add(Me.T69)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.T9)
        Me.TabPage2.Controls.Add(Me.T10)
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.TabPage2.Controls.Add(Me.T11)
        Me.TabPage2.Controls.Add(Me.Label57)
        Me.TabPage2.Controls.Add(Me.T12)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.T45)
        Me.TabPage2.Controls.Add(Me.T32)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.T33)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.T27)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.T50)
        Me.TabPage2.Controls.Add(Me.T51)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.T70)
        Me.TabPage2.Controls.Add(Me.Label46)
        Me.TabPage2.Controls.Add(Me.T71)
        Me.TabPage2.Controls.Add(Me.T98)
        Me.TabPage2.Controls.Add(Me.Label66)
        Me.TabPage2.Controls.Add(Me.T65)
        Me.TabPage2.Controls.Add(Me.Label67)
        Me.TabPage2.Controls.Add(Me.T66)
        Me.TabPage2.Controls.Add(Me.T64)
        Me.TabPage2.Controls.Add(Me.T63)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.T55)
        Me.TabPage2.Controls.Add(Me.Label54)
        Me.TabPage2.Controls.Add(Me.T56)
        Me.TabPage2.Controls.Add(Me.T54)
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.TabPage2.Controls.Add(Me.T53)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.T49)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.T48)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.T47)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.T46)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(909, 230)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "抽奖结果页设置"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'T143
        '
        Me.T143.AutoSize = True
        Me.T143.Location = New System.Drawing.Point(736, 182)
        Me.T143.Name = "T143"
        Me.T143.Size = New System.Drawing.Size(96, 16)
        Me.T143.TabIndex = 311
        Me.T143.Text = "按奖项列显示"
        Me.T143.UseVisualStyleBackColor = True
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(369, 7)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(155, 12)
        Me.Label102.TabIndex = 310
        Me.Label102.Text = "(可按空格键开始/暂停滚动)"
        '
        'T142
        '
        Me.T142.AutoSize = True
        Me.T142.Location = New System.Drawing.Point(273, 6)
        Me.T142.Name = "T142"
        Me.T142.Size = New System.Drawing.Size(96, 16)
        Me.T142.TabIndex = 309
        Me.T142.Text = "是否滚动显示"
        Me.T142.UseVisualStyleBackColor = True
        '
        'T127
        '
        Me.T127.AutoSize = True
        Me.T127.Location = New System.Drawing.Point(7, 206)
        Me.T127.Name = "T127"
        Me.T127.Size = New System.Drawing.Size(72, 16)
        Me.T127.TabIndex = 308
        Me.T127.Text = "显示logo"
        Me.T127.UseVisualStyleBackColor = True
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(103, 209)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(53, 12)
        Me.Label84.TabIndex = 297
        Me.Label84.Text = "Logo图片"
        '
        'T128
        '
        Me.T128.Location = New System.Drawing.Point(162, 204)
        Me.T128.Name = "T128"
        Me.T128.Size = New System.Drawing.Size(103, 21)
        Me.T128.TabIndex = 298
        '
        'Button8
        '
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(271, 203)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(25, 25)
        Me.Button8.TabIndex = 299
        Me.ToolTip1.SetToolTip(Me.Button8, "设置抽奖按钮开始时显示的图片")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(311, 211)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(29, 12)
        Me.Label85.TabIndex = 300
        Me.Label85.Text = "宽度"
        '
        'T129
        '
        Me.T129.Location = New System.Drawing.Point(346, 207)
        Me.T129.Name = "T129"
        Me.T129.Size = New System.Drawing.Size(42, 21)
        Me.T129.TabIndex = 301
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(397, 210)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(29, 12)
        Me.Label87.TabIndex = 302
        Me.Label87.Text = "高度"
        '
        'T130
        '
        Me.T130.Location = New System.Drawing.Point(429, 206)
        Me.T130.Name = "T130"
        Me.T130.Size = New System.Drawing.Size(42, 21)
        Me.T130.TabIndex = 303
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(482, 211)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(29, 12)
        Me.Label88.TabIndex = 304
        Me.Label88.Text = "上距"
        '
        'T131
        '
        Me.T131.Location = New System.Drawing.Point(517, 206)
        Me.T131.Name = "T131"
        Me.T131.Size = New System.Drawing.Size(42, 21)
        Me.T131.TabIndex = 305
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(565, 210)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(29, 12)
        Me.Label89.TabIndex = 306
        Me.Label89.Text = "左距"
        '
        'T132
        '
        Me.T132.Location = New System.Drawing.Point(600, 205)
        Me.T132.Name = "T132"
        Me.T132.Size = New System.Drawing.Size(42, 21)
        Me.T132.TabIndex = 307
        '
        'T94
        '
        Me.T94.AutoSize = True
        Me.T94.Location = New System.Drawing.Point(138, 8)
        Me.T94.Name = "T94"
        Me.T94.Size = New System.Drawing.Size(120, 16)
        Me.T94.TabIndex = 277
        Me.T94.Text = "是否显示弹出提示"
        Me.T94.UseVisualStyleBackColor = True
        '
        'T93
        '
        Me.T93.AutoSize = True
        Me.T93.Location = New System.Drawing.Point(6, 9)
        Me.T93.Name = "T93"
        Me.T93.Size = New System.Drawing.Size(120, 16)
        Me.T93.TabIndex = 276
        Me.T93.Text = "是否显示抽奖结果"
        Me.T93.UseVisualStyleBackColor = True
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(575, 184)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(155, 12)
        Me.Label74.TabIndex = 275
        Me.Label74.Text = "(可按空格键开始/暂停滚动)"
        '
        'T118
        '
        Me.T118.AutoSize = True
        Me.T118.Location = New System.Drawing.Point(823, 33)
        Me.T118.Name = "T118"
        Me.T118.Size = New System.Drawing.Size(72, 16)
        Me.T118.TabIndex = 274
        Me.T118.Text = "循环播放"
        Me.T118.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(556, 32)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(65, 12)
        Me.Label40.TabIndex = 250
        Me.Label40.Text = "背景音乐："
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(781, 26)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(25, 25)
        Me.Button5.TabIndex = 249
        Me.ToolTip1.SetToolTip(Me.Button5, "设置抽奖结果页背景音乐")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'T104
        '
        Me.T104.Location = New System.Drawing.Point(627, 29)
        Me.T104.Name = "T104"
        Me.T104.Size = New System.Drawing.Size(141, 21)
        Me.T104.TabIndex = 248
        '
        'T103
        '
        Me.T103.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.T103.Image = CType(resources.GetObject("T103.Image"), System.Drawing.Image)
        Me.T103.Location = New System.Drawing.Point(113, 182)
        Me.T103.Name = "T103"
        Me.T103.Size = New System.Drawing.Size(25, 25)
        Me.T103.TabIndex = 247
        Me.ToolTip1.SetToolTip(Me.T103, "设置抽奖结果页中奖名单字体")
        Me.T103.UseVisualStyleBackColor = True
        '
        'T52
        '
        Me.T52.Location = New System.Drawing.Point(524, 181)
        Me.T52.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.T52.Name = "T52"
        Me.T52.Size = New System.Drawing.Size(45, 21)
        Me.T52.TabIndex = 246
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(459, 185)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(53, 12)
        Me.Label58.TabIndex = 245
        Me.Label58.Text = "滚动速度"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(54, 111)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(101, 12)
        Me.Label47.TabIndex = 231
        Me.Label47.Text = "抽奖结果页内容一"
        '
        'T67
        '
        Me.T67.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T67.Location = New System.Drawing.Point(161, 105)
        Me.T67.Name = "T67"
        Me.T67.Size = New System.Drawing.Size(268, 21)
        Me.T67.TabIndex = 232
        '
        'T72
        '
        Me.T72.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.T72.Image = CType(resources.GetObject("T72.Image"), System.Drawing.Image)
        Me.T72.Location = New System.Drawing.Point(439, 104)
        Me.T72.Name = "T72"
        Me.T72.Size = New System.Drawing.Size(25, 25)
        Me.T72.TabIndex = 233
        Me.ToolTip1.SetToolTip(Me.T72, "设置抽奖结果页内容一字体")
        Me.T72.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(483, 110)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(29, 12)
        Me.Label48.TabIndex = 234
        Me.Label48.Text = "上距"
        '
        'T68
        '
        Me.T68.Location = New System.Drawing.Point(518, 106)
        Me.T68.Name = "T68"
        Me.T68.Size = New System.Drawing.Size(42, 21)
        Me.T68.TabIndex = 235
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(566, 109)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(29, 12)
        Me.Label49.TabIndex = 236
        Me.Label49.Text = "左距"
        '
        'T69
        '
        Me.T69.Location = New System.Drawing.Point(601, 107)
        Me.T69.Name = "T69"
        Me.T69.Size = New System.Drawing.Size(42, 21)
        Me.T69.TabIndex = 237
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(54, 136)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(101, 12)
        Me.Label50.TabIndex = 238
        Me.Label50.Text = "抽奖结果页内容二"
        '
        'T9
        '
        Me.T9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T9.Location = New System.Drawing.Point(161, 132)
        Me.T9.Name = "T9"
        Me.T9.Size = New System.Drawing.Size(268, 21)
        Me.T9.TabIndex = 239
        '
        'T10
        '
        Me.T10.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.T10.Image = CType(resources.GetObject("T10.Image"), System.Drawing.Image)
        Me.T10.Location = New System.Drawing.Point(439, 130)
        Me.T10.Name = "T10"
        Me.T10.Size = New System.Drawing.Size(25, 25)
        Me.T10.TabIndex = 240
        Me.ToolTip1.SetToolTip(Me.T10, "设置抽奖结果页内容二字体")
        Me.T10.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(483, 134)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(29, 12)
        Me.Label56.TabIndex = 241
        Me.Label56.Text = "上距"
        '
        'T11
        '
        Me.T11.Location = New System.Drawing.Point(518, 130)
        Me.T11.Name = "T11"
        Me.T11.Size = New System.Drawing.Size(42, 21)
        Me.T11.TabIndex = 242
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(566, 133)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(29, 12)
        Me.Label57.TabIndex = 243
        Me.Label57.Text = "左距"
        '
        'T12
        '
        Me.T12.Location = New System.Drawing.Point(601, 131)
        Me.T12.Name = "T12"
        Me.T12.Size = New System.Drawing.Size(42, 21)
        Me.T12.TabIndex = 244
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(54, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 12)
        Me.Label9.TabIndex = 217
        Me.Label9.Text = "抽奖结果页主标题"
        '
        'T45
        '
        Me.T45.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T45.Location = New System.Drawing.Point(161, 57)
        Me.T45.Name = "T45"
        Me.T45.Size = New System.Drawing.Size(268, 21)
        Me.T45.TabIndex = 218
        '
        'T32
        '
        Me.T32.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.T32.Image = CType(resources.GetObject("T32.Image"), System.Drawing.Image)
        Me.T32.Location = New System.Drawing.Point(439, 54)
        Me.T32.Name = "T32"
        Me.T32.Size = New System.Drawing.Size(25, 25)
        Me.T32.TabIndex = 219
        Me.ToolTip1.SetToolTip(Me.T32, "设置抽奖结果页主标题字体")
        Me.T32.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(483, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 220
        Me.Label10.Text = "上距"
        '
        'T33
        '
        Me.T33.Location = New System.Drawing.Point(518, 54)
        Me.T33.Name = "T33"
        Me.T33.Size = New System.Drawing.Size(42, 21)
        Me.T33.TabIndex = 221
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(566, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 12)
        Me.Label21.TabIndex = 222
        Me.Label21.Text = "左距"
        '
        'T27
        '
        Me.T27.Location = New System.Drawing.Point(601, 55)
        Me.T27.Name = "T27"
        Me.T27.Size = New System.Drawing.Size(42, 21)
        Me.T27.TabIndex = 223
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(54, 88)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(101, 12)
        Me.Label32.TabIndex = 224
        Me.Label32.Text = "抽奖结果页副标题"
        '
        'T50
        '
        Me.T50.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T50.Location = New System.Drawing.Point(161, 82)
        Me.T50.Name = "T50"
        Me.T50.Size = New System.Drawing.Size(268, 21)
        Me.T50.TabIndex = 225
        '
        'T51
        '
        Me.T51.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.T51.Image = CType(resources.GetObject("T51.Image"), System.Drawing.Image)
        Me.T51.Location = New System.Drawing.Point(439, 79)
        Me.T51.Name = "T51"
        Me.T51.Size = New System.Drawing.Size(25, 25)
        Me.T51.TabIndex = 226
        Me.ToolTip1.SetToolTip(Me.T51, "设置抽奖结果页副标题字体")
        Me.T51.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(483, 86)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 12)
        Me.Label33.TabIndex = 227
        Me.Label33.Text = "上距"
        '
        'T70
        '
        Me.T70.Location = New System.Drawing.Point(518, 82)
        Me.T70.Name = "T70"
        Me.T70.Size = New System.Drawing.Size(42, 21)
        Me.T70.TabIndex = 228
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(566, 85)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(29, 12)
        Me.Label46.TabIndex = 229
        Me.Label46.Text = "左距"
        '
        'T71
        '
        Me.T71.Location = New System.Drawing.Point(601, 83)
        Me.T71.Name = "T71"
        Me.T71.Size = New System.Drawing.Size(42, 21)
        Me.T71.TabIndex = 230
        '
        'T98
        '
        Me.T98.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.T98.FormattingEnabled = True
        Me.T98.Items.AddRange(New Object() {"自适应", "正常", "平铺", "居中", "拉伸"})
        Me.T98.Location = New System.Drawing.Point(465, 29)
        Me.T98.Name = "T98"
        Me.T98.Size = New System.Drawing.Size(68, 20)
        Me.T98.TabIndex = 216
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(135, 159)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(29, 12)
        Me.Label66.TabIndex = 200
        Me.Label66.Text = "上距"
        '
        'T65
        '
        Me.T65.Location = New System.Drawing.Point(170, 155)
        Me.T65.Name = "T65"
        Me.T65.Size = New System.Drawing.Size(42, 21)
        Me.T65.TabIndex = 201
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(218, 158)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(29, 12)
        Me.Label67.TabIndex = 202
        Me.Label67.Text = "左距"
        '
        'T66
        '
        Me.T66.Location = New System.Drawing.Point(253, 156)
        Me.T66.Name = "T66"
        Me.T66.Size = New System.Drawing.Size(42, 21)
        Me.T66.TabIndex = 203
        '
        'T64
        '
        Me.T64.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.T64.Image = CType(resources.GetObject("T64.Image"), System.Drawing.Image)
        Me.T64.Location = New System.Drawing.Point(104, 154)
        Me.T64.Name = "T64"
        Me.T64.Size = New System.Drawing.Size(25, 25)
        Me.T64.TabIndex = 199
        Me.ToolTip1.SetToolTip(Me.T64, "设置抽奖结果页抽奖日期字体")
        Me.T64.UseVisualStyleBackColor = True
        '
        'T63
        '
        Me.T63.AutoSize = True
        Me.T63.Location = New System.Drawing.Point(6, 158)
        Me.T63.Name = "T63"
        Me.T63.Size = New System.Drawing.Size(96, 16)
        Me.T63.TabIndex = 198
        Me.T63.Text = "显示抽奖日期"
        Me.T63.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(291, 185)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(29, 12)
        Me.Label53.TabIndex = 194
        Me.Label53.Text = "上距"
        '
        'T55
        '
        Me.T55.Location = New System.Drawing.Point(326, 181)
        Me.T55.Name = "T55"
        Me.T55.Size = New System.Drawing.Size(42, 21)
        Me.T55.TabIndex = 195
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(374, 184)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(29, 12)
        Me.Label54.TabIndex = 196
        Me.Label54.Text = "左距"
        '
        'T56
        '
        Me.T56.Location = New System.Drawing.Point(409, 181)
        Me.T56.Name = "T56"
        Me.T56.Size = New System.Drawing.Size(42, 21)
        Me.T56.TabIndex = 197
        '
        'T54
        '
        Me.T54.Location = New System.Drawing.Point(237, 181)
        Me.T54.Name = "T54"
        Me.T54.Size = New System.Drawing.Size(42, 21)
        Me.T54.TabIndex = 193
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(216, 187)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(17, 12)
        Me.Label55.TabIndex = 192
        Me.Label55.Text = "高"
        '
        'T53
        '
        Me.T53.Location = New System.Drawing.Point(170, 181)
        Me.T53.Name = "T53"
        Me.T53.Size = New System.Drawing.Size(42, 21)
        Me.T53.TabIndex = 191
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(150, 187)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(17, 12)
        Me.Label59.TabIndex = 190
        Me.Label59.Text = "宽"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(6, 186)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(101, 12)
        Me.Label52.TabIndex = 188
        Me.Label52.Text = "抽奖结果内容区："
        '
        'T49
        '
        Me.T49.Location = New System.Drawing.Point(292, 29)
        Me.T49.Name = "T49"
        Me.T49.Size = New System.Drawing.Size(127, 21)
        Me.T49.TabIndex = 180
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(231, 33)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(53, 12)
        Me.Label36.TabIndex = 181
        Me.Label36.Text = "背景图片"
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(428, 25)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 25)
        Me.Button2.TabIndex = 182
        Me.ToolTip1.SetToolTip(Me.Button2, "设置抽奖结果页背景图片")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'T48
        '
        Me.T48.Location = New System.Drawing.Point(171, 30)
        Me.T48.Name = "T48"
        Me.T48.Size = New System.Drawing.Size(42, 21)
        Me.T48.TabIndex = 179
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(150, 34)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(17, 12)
        Me.Label34.TabIndex = 178
        Me.Label34.Text = "高"
        '
        'T47
        '
        Me.T47.Location = New System.Drawing.Point(104, 30)
        Me.T47.Name = "T47"
        Me.T47.Size = New System.Drawing.Size(42, 21)
        Me.T47.TabIndex = 177
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(84, 35)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(17, 12)
        Me.Label35.TabIndex = 176
        Me.Label35.Text = "宽"
        '
        'T46
        '
        Me.T46.AutoSize = True
        Me.T46.Location = New System.Drawing.Point(6, 34)
        Me.T46.Name = "T46"
        Me.T46.Size = New System.Drawing.Size(72, 16)
        Me.T46.TabIndex = 175
        Me.T46.Text = "全屏运行"
        Me.T46.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.T149)
        Me.TabPage4.Controls.Add(Me.T148)
        Me.TabPage4.Controls.Add(Me.T133)
        Me.TabPage4.Controls.Add(Me.Label92)
        Me.TabPage4.Controls.Add(Me.T134)
        Me.TabPage4.Controls.Add(Me.Button13)
        Me.TabPage4.Controls.Add(Me.Label98)
        Me.TabPage4.Controls.Add(Me.T135)
        Me.TabPage4.Controls.Add(Me.Label99)
        Me.TabPage4.Controls.Add(Me.T136)
        Me.TabPage4.Controls.Add(Me.Label100)
        Me.TabPage4.Controls.Add(Me.T137)
        Me.TabPage4.Controls.Add(Me.Label101)
        Me.TabPage4.Controls.Add(Me.T138)
        Me.TabPage4.Controls.Add(Me.T117)
        Me.TabPage4.Controls.Add(Me.Label45)
        Me.TabPage4.Controls.Add(Me.Button3)
        Me.TabPage4.Controls.Add(Me.T108)
        Me.TabPage4.Controls.Add(Me.Label51)
        Me.TabPage4.Controls.Add(Me.T109)
        Me.TabPage4.Controls.Add(Me.T110)
        Me.TabPage4.Controls.Add(Me.Label65)
        Me.TabPage4.Controls.Add(Me.T111)
        Me.TabPage4.Controls.Add(Me.Label68)
        Me.TabPage4.Controls.Add(Me.T112)
        Me.TabPage4.Controls.Add(Me.Label69)
        Me.TabPage4.Controls.Add(Me.T113)
        Me.TabPage4.Controls.Add(Me.T114)
        Me.TabPage4.Controls.Add(Me.Label70)
        Me.TabPage4.Controls.Add(Me.T115)
        Me.TabPage4.Controls.Add(Me.Label71)
        Me.TabPage4.Controls.Add(Me.T116)
        Me.TabPage4.Controls.Add(Me.T107)
        Me.TabPage4.Controls.Add(Me.T106)
        Me.TabPage4.Controls.Add(Me.Label73)
        Me.TabPage4.Controls.Add(Me.Button12)
        Me.TabPage4.Controls.Add(Me.T105)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(909, 230)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "抽奖封面设置"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'T133
        '
        Me.T133.AutoSize = True
        Me.T133.Location = New System.Drawing.Point(12, 98)
        Me.T133.Name = "T133"
        Me.T133.Size = New System.Drawing.Size(72, 16)
        Me.T133.TabIndex = 308
        Me.T133.Text = "显示logo"
        Me.T133.UseVisualStyleBackColor = True
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(108, 101)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(53, 12)
        Me.Label92.TabIndex = 297
        Me.Label92.Text = "Logo图片"
        '
        'T134
        '
        Me.T134.Location = New System.Drawing.Point(167, 96)
        Me.T134.Name = "T134"
        Me.T134.Size = New System.Drawing.Size(103, 21)
        Me.T134.TabIndex = 298
        '
        'Button13
        '
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(276, 95)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(25, 25)
        Me.Button13.TabIndex = 299
        Me.ToolTip1.SetToolTip(Me.Button13, "设置抽奖按钮开始时显示的图片")
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(316, 103)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(29, 12)
        Me.Label98.TabIndex = 300
        Me.Label98.Text = "宽度"
        '
        'T135
        '
        Me.T135.Location = New System.Drawing.Point(351, 99)
        Me.T135.Name = "T135"
        Me.T135.Size = New System.Drawing.Size(42, 21)
        Me.T135.TabIndex = 301
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(402, 102)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(29, 12)
        Me.Label99.TabIndex = 302
        Me.Label99.Text = "高度"
        '
        'T136
        '
        Me.T136.Location = New System.Drawing.Point(434, 98)
        Me.T136.Name = "T136"
        Me.T136.Size = New System.Drawing.Size(42, 21)
        Me.T136.TabIndex = 303
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(487, 103)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(29, 12)
        Me.Label100.TabIndex = 304
        Me.Label100.Text = "上距"
        '
        'T137
        '
        Me.T137.Location = New System.Drawing.Point(522, 98)
        Me.T137.Name = "T137"
        Me.T137.Size = New System.Drawing.Size(42, 21)
        Me.T137.TabIndex = 305
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(570, 102)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(29, 12)
        Me.Label101.TabIndex = 306
        Me.Label101.Text = "左距"
        '
        'T138
        '
        Me.T138.Location = New System.Drawing.Point(605, 97)
        Me.T138.Name = "T138"
        Me.T138.Size = New System.Drawing.Size(42, 21)
        Me.T138.TabIndex = 307
        '
        'T117
        '
        Me.T117.AutoSize = True
        Me.T117.Location = New System.Drawing.Point(807, 16)
        Me.T117.Name = "T117"
        Me.T117.Size = New System.Drawing.Size(72, 16)
        Me.T117.TabIndex = 273
        Me.T117.Text = "循环播放"
        Me.T117.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(523, 18)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(89, 12)
        Me.Label45.TabIndex = 272
        Me.Label45.Text = "封面背景音乐："
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(764, 11)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(25, 25)
        Me.Button3.TabIndex = 271
        Me.ToolTip1.SetToolTip(Me.Button3, "设置抽奖结果页背景音乐")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'T108
        '
        Me.T108.Location = New System.Drawing.Point(610, 14)
        Me.T108.Name = "T108"
        Me.T108.Size = New System.Drawing.Size(141, 21)
        Me.T108.TabIndex = 270
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(60, 46)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(101, 12)
        Me.Label51.TabIndex = 256
        Me.Label51.Text = "抽奖封面页主标题"
        '
        'T109
        '
        Me.T109.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T109.Location = New System.Drawing.Point(167, 43)
        Me.T109.Name = "T109"
        Me.T109.Size = New System.Drawing.Size(266, 21)
        Me.T109.TabIndex = 257
        '
        'T110
        '
        Me.T110.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.T110.Image = CType(resources.GetObject("T110.Image"), System.Drawing.Image)
        Me.T110.Location = New System.Drawing.Point(443, 40)
        Me.T110.Name = "T110"
        Me.T110.Size = New System.Drawing.Size(25, 25)
        Me.T110.TabIndex = 258
        Me.ToolTip1.SetToolTip(Me.T110, "设置抽奖结果页主标题字体")
        Me.T110.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(487, 44)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(29, 12)
        Me.Label65.TabIndex = 259
        Me.Label65.Text = "上距"
        '
        'T111
        '
        Me.T111.Location = New System.Drawing.Point(522, 40)
        Me.T111.Name = "T111"
        Me.T111.Size = New System.Drawing.Size(42, 21)
        Me.T111.TabIndex = 260
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(570, 43)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(29, 12)
        Me.Label68.TabIndex = 261
        Me.Label68.Text = "左距"
        '
        'T112
        '
        Me.T112.Location = New System.Drawing.Point(605, 41)
        Me.T112.Name = "T112"
        Me.T112.Size = New System.Drawing.Size(42, 21)
        Me.T112.TabIndex = 262
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(60, 71)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(101, 12)
        Me.Label69.TabIndex = 263
        Me.Label69.Text = "抽奖封面页副标题"
        '
        'T113
        '
        Me.T113.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T113.Location = New System.Drawing.Point(167, 68)
        Me.T113.Name = "T113"
        Me.T113.Size = New System.Drawing.Size(266, 21)
        Me.T113.TabIndex = 264
        '
        'T114
        '
        Me.T114.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.T114.Image = CType(resources.GetObject("T114.Image"), System.Drawing.Image)
        Me.T114.Location = New System.Drawing.Point(443, 65)
        Me.T114.Name = "T114"
        Me.T114.Size = New System.Drawing.Size(25, 25)
        Me.T114.TabIndex = 265
        Me.ToolTip1.SetToolTip(Me.T114, "设置抽奖结果页副标题字体")
        Me.T114.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(487, 69)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(29, 12)
        Me.Label70.TabIndex = 266
        Me.Label70.Text = "上距"
        '
        'T115
        '
        Me.T115.Location = New System.Drawing.Point(522, 65)
        Me.T115.Name = "T115"
        Me.T115.Size = New System.Drawing.Size(42, 21)
        Me.T115.TabIndex = 267
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(570, 68)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(29, 12)
        Me.Label71.TabIndex = 268
        Me.Label71.Text = "左距"
        '
        'T116
        '
        Me.T116.Location = New System.Drawing.Point(605, 66)
        Me.T116.Name = "T116"
        Me.T116.Size = New System.Drawing.Size(42, 21)
        Me.T116.TabIndex = 269
        '
        'T107
        '
        Me.T107.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.T107.FormattingEnabled = True
        Me.T107.Items.AddRange(New Object() {"自适应", "正常", "平铺", "居中", "拉伸"})
        Me.T107.Location = New System.Drawing.Point(432, 15)
        Me.T107.Name = "T107"
        Me.T107.Size = New System.Drawing.Size(68, 20)
        Me.T107.TabIndex = 255
        '
        'T106
        '
        Me.T106.Location = New System.Drawing.Point(259, 15)
        Me.T106.Name = "T106"
        Me.T106.Size = New System.Drawing.Size(127, 21)
        Me.T106.TabIndex = 252
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(170, 18)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(77, 12)
        Me.Label73.TabIndex = 253
        Me.Label73.Text = "封面背景图片"
        '
        'Button12
        '
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(395, 11)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(25, 25)
        Me.Button12.TabIndex = 254
        Me.ToolTip1.SetToolTip(Me.Button12, "设置抽奖结果页背景图片")
        Me.Button12.UseVisualStyleBackColor = True
        '
        'T105
        '
        Me.T105.AutoSize = True
        Me.T105.Location = New System.Drawing.Point(10, 20)
        Me.T105.Name = "T105"
        Me.T105.Size = New System.Drawing.Size(132, 16)
        Me.T105.TabIndex = 251
        Me.T105.Text = "启动显示抽奖封面页"
        Me.T105.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(65, 63)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(146, 292)
        Me.ListBox1.TabIndex = 134
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.btnMove)
        Me.GroupBox1.Controls.Add(Me.btnDown)
        Me.GroupBox1.Controls.Add(Me.btnUp)
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 296)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(895, 394)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "奖项设置"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 93)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(19, 260)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 237
        Me.PictureBox1.TabStop = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(8, 63)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(53, 24)
        Me.Label43.TabIndex = 236
        Me.Label43.Text = "开奖顺序" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "由低到高"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label111)
        Me.GroupBox3.Controls.Add(Me.TJ35)
        Me.GroupBox3.Controls.Add(Me.TJ42)
        Me.GroupBox3.Controls.Add(Me.TJ45)
        Me.GroupBox3.Controls.Add(Me.TJ44)
        Me.GroupBox3.Controls.Add(Me.Label42)
        Me.GroupBox3.Controls.Add(Me.TJ43)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.TJ0)
        Me.GroupBox3.Controls.Add(Me.Label108)
        Me.GroupBox3.Controls.Add(Me.TJ12)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.TJ1)
        Me.GroupBox3.Controls.Add(Me.TJ13)
        Me.GroupBox3.Controls.Add(Me.TJ22)
        Me.GroupBox3.Controls.Add(Me.TJ15)
        Me.GroupBox3.Controls.Add(Me.Label93)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.TJ23)
        Me.GroupBox3.Controls.Add(Me.TJ14)
        Me.GroupBox3.Controls.Add(Me.Label94)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.TJ16)
        Me.GroupBox3.Controls.Add(Me.TJ18)
        Me.GroupBox3.Controls.Add(Me.Label90)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.TJ17)
        Me.GroupBox3.Controls.Add(Me.TJ19)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.TJ21)
        Me.GroupBox3.Controls.Add(Me.TJ20)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Location = New System.Drawing.Point(222, 20)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(667, 203)
        Me.GroupBox3.TabIndex = 235
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "奖项名称/名单设置"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(282, 92)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(185, 12)
        Me.Label111.TabIndex = 236
        Me.Label111.Text = "（左距留空为居中，单位：像素）"
        '
        'TJ35
        '
        Me.TJ35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TJ35.FormattingEnabled = True
        Me.TJ35.Items.AddRange(New Object() {"左对齐", "右对齐", "居中对齐"})
        Me.TJ35.Location = New System.Drawing.Point(267, 142)
        Me.TJ35.Name = "TJ35"
        Me.TJ35.Size = New System.Drawing.Size(86, 20)
        Me.TJ35.TabIndex = 216
        '
        'TJ42
        '
        Me.TJ42.AutoSize = True
        Me.TJ42.Location = New System.Drawing.Point(499, 143)
        Me.TJ42.Name = "TJ42"
        Me.TJ42.Size = New System.Drawing.Size(96, 16)
        Me.TJ42.TabIndex = 215
        Me.TJ42.Text = "显示照片名称"
        Me.TJ42.UseVisualStyleBackColor = True
        '
        'TJ45
        '
        Me.TJ45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TJ45.FormattingEnabled = True
        Me.TJ45.Items.AddRange(New Object() {"按比例显示", "固定尺寸", "原始图片裁切", "原始图片居中裁切"})
        Me.TJ45.Location = New System.Drawing.Point(275, 172)
        Me.TJ45.Name = "TJ45"
        Me.TJ45.Size = New System.Drawing.Size(120, 20)
        Me.TJ45.TabIndex = 214
        '
        'TJ44
        '
        Me.TJ44.Location = New System.Drawing.Point(214, 173)
        Me.TJ44.Name = "TJ44"
        Me.TJ44.Size = New System.Drawing.Size(42, 21)
        Me.TJ44.TabIndex = 213
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(146, 177)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(65, 12)
        Me.Label42.TabIndex = 212
        Me.Label42.Text = "图片高度："
        '
        'TJ43
        '
        Me.TJ43.Location = New System.Drawing.Point(93, 173)
        Me.TJ43.Name = "TJ43"
        Me.TJ43.Size = New System.Drawing.Size(42, 21)
        Me.TJ43.TabIndex = 211
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(25, 177)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(65, 12)
        Me.Label41.TabIndex = 210
        Me.Label41.Text = "图片宽度："
        '
        'TJ0
        '
        Me.TJ0.Location = New System.Drawing.Point(51, 22)
        Me.TJ0.Name = "TJ0"
        Me.TJ0.Size = New System.Drawing.Size(42, 21)
        Me.TJ0.TabIndex = 209
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(16, 25)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(29, 12)
        Me.Label108.TabIndex = 208
        Me.Label108.Text = "ID："
        '
        'TJ12
        '
        Me.TJ12.AutoSize = True
        Me.TJ12.Location = New System.Drawing.Point(14, 53)
        Me.TJ12.Name = "TJ12"
        Me.TJ12.Size = New System.Drawing.Size(48, 16)
        Me.TJ12.TabIndex = 207
        Me.TJ12.Text = "显示"
        Me.TJ12.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(64, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 12)
        Me.Label12.TabIndex = 141
        Me.Label12.Text = "奖项名称："
        '
        'TJ1
        '
        Me.TJ1.Location = New System.Drawing.Point(131, 51)
        Me.TJ1.Name = "TJ1"
        Me.TJ1.Size = New System.Drawing.Size(136, 21)
        Me.TJ1.TabIndex = 142
        Me.ToolTip1.SetToolTip(Me.TJ1, "设置奖项名称字体")
        '
        'TJ13
        '
        Me.TJ13.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.TJ13.Image = CType(resources.GetObject("TJ13.Image"), System.Drawing.Image)
        Me.TJ13.Location = New System.Drawing.Point(273, 48)
        Me.TJ13.Name = "TJ13"
        Me.TJ13.Size = New System.Drawing.Size(25, 25)
        Me.TJ13.TabIndex = 177
        Me.ToolTip1.SetToolTip(Me.TJ13, "设置当前奖项名称的字体")
        Me.TJ13.UseVisualStyleBackColor = True
        '
        'TJ22
        '
        Me.TJ22.Location = New System.Drawing.Point(111, 143)
        Me.TJ22.Name = "TJ22"
        Me.TJ22.Size = New System.Drawing.Size(42, 21)
        Me.TJ22.TabIndex = 197
        '
        'TJ15
        '
        Me.TJ15.Location = New System.Drawing.Point(456, 51)
        Me.TJ15.Name = "TJ15"
        Me.TJ15.Size = New System.Drawing.Size(42, 21)
        Me.TJ15.TabIndex = 181
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(158, 148)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(53, 12)
        Me.Label93.TabIndex = 198
        Me.Label93.Text = "左间距："
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(409, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 12)
        Me.Label14.TabIndex = 180
        Me.Label14.Text = "左距："
        '
        'TJ23
        '
        Me.TJ23.Location = New System.Drawing.Point(210, 142)
        Me.TJ23.Name = "TJ23"
        Me.TJ23.Size = New System.Drawing.Size(42, 21)
        Me.TJ23.TabIndex = 199
        '
        'TJ14
        '
        Me.TJ14.Location = New System.Drawing.Point(353, 51)
        Me.TJ14.Name = "TJ14"
        Me.TJ14.Size = New System.Drawing.Size(42, 21)
        Me.TJ14.TabIndex = 179
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(12, 148)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(101, 12)
        Me.Label94.TabIndex = 195
        Me.Label94.Text = "中奖名单上间距："
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(313, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 178
        Me.Label13.Text = "上距："
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(108, 93)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(29, 12)
        Me.Label24.TabIndex = 191
        Me.Label24.Text = "上距"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 123)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(101, 12)
        Me.Label15.TabIndex = 182
        Me.Label15.Text = "该奖项中奖人数："
        '
        'TJ16
        '
        Me.TJ16.Location = New System.Drawing.Point(143, 89)
        Me.TJ16.Name = "TJ16"
        Me.TJ16.Size = New System.Drawing.Size(42, 21)
        Me.TJ16.TabIndex = 192
        '
        'TJ18
        '
        Me.TJ18.BackColor = System.Drawing.Color.PaleTurquoise
        Me.TJ18.Location = New System.Drawing.Point(119, 118)
        Me.TJ18.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.TJ18.Name = "TJ18"
        Me.TJ18.Size = New System.Drawing.Size(45, 21)
        Me.TJ18.TabIndex = 183
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(191, 92)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(29, 12)
        Me.Label90.TabIndex = 193
        Me.Label90.Text = "左距"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(174, 123)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 12)
        Me.Label16.TabIndex = 184
        Me.Label16.Text = "每屏中奖数："
        '
        'TJ17
        '
        Me.TJ17.Location = New System.Drawing.Point(226, 90)
        Me.TJ17.Name = "TJ17"
        Me.TJ17.Size = New System.Drawing.Size(42, 21)
        Me.TJ17.TabIndex = 194
        '
        'TJ19
        '
        Me.TJ19.BackColor = System.Drawing.Color.PaleTurquoise
        Me.TJ19.Location = New System.Drawing.Point(257, 116)
        Me.TJ19.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.TJ19.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TJ19.Name = "TJ19"
        Me.TJ19.Size = New System.Drawing.Size(45, 21)
        Me.TJ19.TabIndex = 185
        Me.TJ19.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(15, 92)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 12)
        Me.Label19.TabIndex = 190
        Me.Label19.Text = "中奖名单位置："
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(310, 120)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 12)
        Me.Label17.TabIndex = 186
        Me.Label17.Text = "显示列数："
        '
        'TJ21
        '
        Me.TJ21.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.TJ21.Image = CType(resources.GetObject("TJ21.Image"), System.Drawing.Image)
        Me.TJ21.Location = New System.Drawing.Point(455, 138)
        Me.TJ21.Name = "TJ21"
        Me.TJ21.Size = New System.Drawing.Size(25, 25)
        Me.TJ21.TabIndex = 189
        Me.ToolTip1.SetToolTip(Me.TJ21, "设置当前奖项中奖名单的字体")
        Me.TJ21.UseVisualStyleBackColor = True
        '
        'TJ20
        '
        Me.TJ20.BackColor = System.Drawing.Color.PaleTurquoise
        Me.TJ20.Location = New System.Drawing.Point(381, 114)
        Me.TJ20.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.TJ20.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TJ20.Name = "TJ20"
        Me.TJ20.Size = New System.Drawing.Size(45, 21)
        Me.TJ20.TabIndex = 187
        Me.TJ20.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(367, 145)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(89, 12)
        Me.Label18.TabIndex = 188
        Me.Label18.Text = "中奖名单字体："
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label109)
        Me.GroupBox2.Controls.Add(Me.Button14)
        Me.GroupBox2.Controls.Add(Me.TJ24)
        Me.GroupBox2.Controls.Add(Me.Label106)
        Me.GroupBox2.Controls.Add(Me.Label95)
        Me.GroupBox2.Controls.Add(Me.TJ38)
        Me.GroupBox2.Controls.Add(Me.TJ25)
        Me.GroupBox2.Controls.Add(Me.Label107)
        Me.GroupBox2.Controls.Add(Me.TJ26)
        Me.GroupBox2.Controls.Add(Me.TJ39)
        Me.GroupBox2.Controls.Add(Me.TJ28)
        Me.GroupBox2.Controls.Add(Me.Label105)
        Me.GroupBox2.Controls.Add(Me.Label97)
        Me.GroupBox2.Controls.Add(Me.TJ36)
        Me.GroupBox2.Controls.Add(Me.TJ27)
        Me.GroupBox2.Controls.Add(Me.TJ40)
        Me.GroupBox2.Controls.Add(Me.Label96)
        Me.GroupBox2.Controls.Add(Me.Label103)
        Me.GroupBox2.Controls.Add(Me.TJ41)
        Me.GroupBox2.Controls.Add(Me.TJ37)
        Me.GroupBox2.Controls.Add(Me.Label104)
        Me.GroupBox2.Location = New System.Drawing.Point(222, 241)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(667, 113)
        Me.GroupBox2.TabIndex = 234
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "奖品设置"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(488, 31)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(185, 12)
        Me.Label109.TabIndex = 235
        Me.Label109.Text = "（左距留空为居中，单位：像素）"
        '
        'Button14
        '
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(274, 61)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(25, 25)
        Me.Button14.TabIndex = 234
        Me.ToolTip1.SetToolTip(Me.Button14, "设置当前奖项奖品的图片")
        Me.Button14.UseVisualStyleBackColor = True
        '
        'TJ24
        '
        Me.TJ24.AutoSize = True
        Me.TJ24.Location = New System.Drawing.Point(11, 32)
        Me.TJ24.Name = "TJ24"
        Me.TJ24.Size = New System.Drawing.Size(48, 16)
        Me.TJ24.TabIndex = 209
        Me.TJ24.Text = "显示"
        Me.TJ24.UseVisualStyleBackColor = True
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(397, 66)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(41, 12)
        Me.Label106.TabIndex = 230
        Me.Label106.Text = "高度："
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(65, 32)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(65, 12)
        Me.Label95.TabIndex = 200
        Me.Label95.Text = "奖品名称："
        '
        'TJ38
        '
        Me.TJ38.Location = New System.Drawing.Point(346, 63)
        Me.TJ38.Name = "TJ38"
        Me.TJ38.Size = New System.Drawing.Size(42, 21)
        Me.TJ38.TabIndex = 231
        '
        'TJ25
        '
        Me.TJ25.Location = New System.Drawing.Point(132, 28)
        Me.TJ25.Name = "TJ25"
        Me.TJ25.Size = New System.Drawing.Size(136, 21)
        Me.TJ25.TabIndex = 201
        Me.ToolTip1.SetToolTip(Me.TJ25, "设置奖项名称字体")
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(310, 68)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(41, 12)
        Me.Label107.TabIndex = 232
        Me.Label107.Text = "宽度："
        '
        'TJ26
        '
        Me.TJ26.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte), True)
        Me.TJ26.Image = CType(resources.GetObject("TJ26.Image"), System.Drawing.Image)
        Me.TJ26.Location = New System.Drawing.Point(274, 25)
        Me.TJ26.Name = "TJ26"
        Me.TJ26.Size = New System.Drawing.Size(25, 25)
        Me.TJ26.TabIndex = 202
        Me.ToolTip1.SetToolTip(Me.TJ26, "设置当前奖项奖品名称的字体")
        Me.TJ26.UseVisualStyleBackColor = True
        '
        'TJ39
        '
        Me.TJ39.Location = New System.Drawing.Point(437, 63)
        Me.TJ39.Name = "TJ39"
        Me.TJ39.Size = New System.Drawing.Size(42, 21)
        Me.TJ39.TabIndex = 233
        '
        'TJ28
        '
        Me.TJ28.Location = New System.Drawing.Point(445, 28)
        Me.TJ28.Name = "TJ28"
        Me.TJ28.Size = New System.Drawing.Size(42, 21)
        Me.TJ28.TabIndex = 206
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(488, 67)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(41, 12)
        Me.Label105.TabIndex = 229
        Me.Label105.Text = "上距："
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(402, 31)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(41, 12)
        Me.Label97.TabIndex = 205
        Me.Label97.Text = "左距："
        '
        'TJ36
        '
        Me.TJ36.AutoSize = True
        Me.TJ36.Location = New System.Drawing.Point(11, 67)
        Me.TJ36.Name = "TJ36"
        Me.TJ36.Size = New System.Drawing.Size(48, 16)
        Me.TJ36.TabIndex = 228
        Me.TJ36.Text = "显示"
        Me.TJ36.UseVisualStyleBackColor = True
        '
        'TJ27
        '
        Me.TJ27.Location = New System.Drawing.Point(346, 28)
        Me.TJ27.Name = "TJ27"
        Me.TJ27.Size = New System.Drawing.Size(42, 21)
        Me.TJ27.TabIndex = 204
        '
        'TJ40
        '
        Me.TJ40.Location = New System.Drawing.Point(529, 60)
        Me.TJ40.Name = "TJ40"
        Me.TJ40.Size = New System.Drawing.Size(42, 21)
        Me.TJ40.TabIndex = 225
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(306, 32)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(41, 12)
        Me.Label96.TabIndex = 203
        Me.Label96.Text = "上距："
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(579, 63)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(41, 12)
        Me.Label103.TabIndex = 226
        Me.Label103.Text = "左距："
        '
        'TJ41
        '
        Me.TJ41.Location = New System.Drawing.Point(618, 60)
        Me.TJ41.Name = "TJ41"
        Me.TJ41.Size = New System.Drawing.Size(42, 21)
        Me.TJ41.TabIndex = 227
        '
        'TJ37
        '
        Me.TJ37.Location = New System.Drawing.Point(132, 63)
        Me.TJ37.Name = "TJ37"
        Me.TJ37.Size = New System.Drawing.Size(136, 21)
        Me.TJ37.TabIndex = 223
        Me.ToolTip1.SetToolTip(Me.TJ37, "设置奖项名称字体")
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(65, 67)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(65, 12)
        Me.Label104.TabIndex = 222
        Me.Label104.Text = "奖品图片："
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(68, 32)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(25, 25)
        Me.btnAdd.TabIndex = 140
        Me.btnAdd.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnAdd, "添加新奖项")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnMove
        '
        Me.btnMove.Location = New System.Drawing.Point(107, 32)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.Size = New System.Drawing.Size(25, 25)
        Me.btnMove.TabIndex = 139
        Me.btnMove.Text = "－"
        Me.ToolTip1.SetToolTip(Me.btnMove, "删除选中的奖项")
        Me.btnMove.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(184, 32)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(25, 25)
        Me.btnDown.TabIndex = 136
        Me.btnDown.Text = "↓"
        Me.ToolTip1.SetToolTip(Me.btnDown, "向下移动奖项")
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(148, 32)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(25, 25)
        Me.btnUp.TabIndex = 135
        Me.btnUp.Text = "↑"
        Me.ToolTip1.SetToolTip(Me.btnUp, "向上移动奖项")
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'DbDataSet
        '
        Me.DbDataSet.DataSetName = "dbDataSet"
        Me.DbDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'JiangxiangBindingSource
        '
        Me.JiangxiangBindingSource.DataMember = "jiangxiang"
        Me.JiangxiangBindingSource.DataSource = Me.DbDataSet
        '
        'JiangxiangTableAdapter
        '
        Me.JiangxiangTableAdapter.ClearBeforeFill = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FontDialog1
        '
        Me.FontDialog1.ShowColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(194, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(65, 12)
        Me.Label37.TabIndex = 137
        Me.Label37.Text = "抽奖状态："
        '
        'LZhuangTai
        '
        Me.LZhuangTai.AutoSize = True
        Me.LZhuangTai.Location = New System.Drawing.Point(260, 8)
        Me.LZhuangTai.Name = "LZhuangTai"
        Me.LZhuangTai.Size = New System.Drawing.Size(0, 12)
        Me.LZhuangTai.TabIndex = 138
        '
        'T119a
        '
        Me.T119a.AutoSize = True
        Me.T119a.Location = New System.Drawing.Point(14, 6)
        Me.T119a.Name = "T119a"
        Me.T119a.Size = New System.Drawing.Size(71, 16)
        Me.T119a.TabIndex = 139
        Me.T119a.TabStop = True
        Me.T119a.Text = "文字抽奖"
        Me.T119a.UseVisualStyleBackColor = True
        '
        'T119b
        '
        Me.T119b.AutoSize = True
        Me.T119b.Location = New System.Drawing.Point(96, 7)
        Me.T119b.Name = "T119b"
        Me.T119b.Size = New System.Drawing.Size(71, 16)
        Me.T119b.TabIndex = 140
        Me.T119b.TabStop = True
        Me.T119b.Text = "图片抽奖"
        Me.T119b.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(819, 8)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(103, 24)
        Me.Button6.TabIndex = 141
        Me.Button6.Text = "设置密码"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'T146
        '
        Me.T146.AutoSize = True
        Me.T146.Location = New System.Drawing.Point(12, 42)
        Me.T146.Name = "T146"
        Me.T146.Size = New System.Drawing.Size(48, 16)
        Me.T146.TabIndex = 305
        Me.T146.Text = "显示"
        Me.T146.UseVisualStyleBackColor = True
        '
        'T147
        '
        Me.T147.AutoSize = True
        Me.T147.Location = New System.Drawing.Point(12, 66)
        Me.T147.Name = "T147"
        Me.T147.Size = New System.Drawing.Size(48, 16)
        Me.T147.TabIndex = 306
        Me.T147.Text = "显示"
        Me.T147.UseVisualStyleBackColor = True
        '
        'T148
        '
        Me.T148.AutoSize = True
        Me.T148.Location = New System.Drawing.Point(10, 45)
        Me.T148.Name = "T148"
        Me.T148.Size = New System.Drawing.Size(48, 16)
        Me.T148.TabIndex = 309
        Me.T148.Text = "显示"
        Me.T148.UseVisualStyleBackColor = True
        '
        'T149
        '
        Me.T149.AutoSize = True
        Me.T149.Location = New System.Drawing.Point(10, 67)
        Me.T149.Name = "T149"
        Me.T149.Size = New System.Drawing.Size(48, 16)
        Me.T149.TabIndex = 310
        Me.T149.Text = "显示"
        Me.T149.UseVisualStyleBackColor = True
        '
        'T150
        '
        Me.T150.AutoSize = True
        Me.T150.Location = New System.Drawing.Point(6, 58)
        Me.T150.Name = "T150"
        Me.T150.Size = New System.Drawing.Size(48, 16)
        Me.T150.TabIndex = 312
        Me.T150.Text = "显示"
        Me.T150.UseVisualStyleBackColor = True
        '
        'T151
        '
        Me.T151.AutoSize = True
        Me.T151.Location = New System.Drawing.Point(6, 87)
        Me.T151.Name = "T151"
        Me.T151.Size = New System.Drawing.Size(48, 16)
        Me.T151.TabIndex = 313
        Me.T151.Text = "显示"
        Me.T151.UseVisualStyleBackColor = True
        '
        'T152
        '
        Me.T152.AutoSize = True
        Me.T152.Location = New System.Drawing.Point(6, 109)
        Me.T152.Name = "T152"
        Me.T152.Size = New System.Drawing.Size(48, 16)
        Me.T152.TabIndex = 314
        Me.T152.Text = "显示"
        Me.T152.UseVisualStyleBackColor = True
        '
        'T153
        '
        Me.T153.AutoSize = True
        Me.T153.Location = New System.Drawing.Point(6, 135)
        Me.T153.Name = "T153"
        Me.T153.Size = New System.Drawing.Size(48, 16)
        Me.T153.TabIndex = 315
        Me.T153.Text = "显示"
        Me.T153.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 662)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.T119b)
        Me.Controls.Add(Me.T119a)
        Me.Controls.Add(Me.LZhuangTai)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "抽奖设置"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.T145, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.T102, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.T52, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.TJ18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TJ19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TJ20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DbDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JiangxiangBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents T57 As System.Windows.Forms.CheckBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents T58 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents T59 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents T60 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents T61 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents T62 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents T2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents T3 As System.Windows.Forms.TextBox
    Friend WithEvents B2 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents T43 As System.Windows.Forms.TextBox
    Friend WithEvents T8 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents T42 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents T13 As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents T16 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents B4 As System.Windows.Forms.Button
    Friend WithEvents T17 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents T20 As System.Windows.Forms.TextBox
    Friend WithEvents B21 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents T23 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents T24 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents T25 As System.Windows.Forms.TextBox
    Friend WithEvents B26 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents T28 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents T29 As System.Windows.Forms.TextBox
    Friend WithEvents T22 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents T98 As System.Windows.Forms.ComboBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents T65 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents T66 As System.Windows.Forms.TextBox
    Friend WithEvents T64 As System.Windows.Forms.Button
    Friend WithEvents T63 As System.Windows.Forms.CheckBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents T55 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents T56 As System.Windows.Forms.TextBox
    Friend WithEvents T54 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents T53 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents T49 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents T48 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents T47 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents T46 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents T101 As System.Windows.Forms.TextBox
    Friend WithEvents T76 As System.Windows.Forms.CheckBox
    Friend WithEvents T82 As System.Windows.Forms.CheckBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents T86 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents T87 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents T80 As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents T81 As System.Windows.Forms.TextBox
    Friend WithEvents T79 As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents T78 As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DbDataSet As dbDataSet
    Friend WithEvents JiangxiangBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents JiangxiangTableAdapter As dbDataSetTableAdapters.jiangxiangTableAdapter
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnMove As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TJ18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TJ14 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TJ15 As System.Windows.Forms.TextBox
    Friend WithEvents TJ13 As System.Windows.Forms.Button
    Friend WithEvents TJ1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents TJ24 As System.Windows.Forms.CheckBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents TJ38 As System.Windows.Forms.TextBox
    Friend WithEvents TJ25 As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents TJ26 As System.Windows.Forms.Button
    Friend WithEvents TJ39 As System.Windows.Forms.TextBox
    Friend WithEvents TJ28 As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents TJ36 As System.Windows.Forms.CheckBox
    Friend WithEvents TJ27 As System.Windows.Forms.TextBox
    Friend WithEvents TJ40 As System.Windows.Forms.TextBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents TJ41 As System.Windows.Forms.TextBox
    Friend WithEvents TJ37 As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents TJ12 As System.Windows.Forms.CheckBox
    Friend WithEvents TJ22 As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents TJ23 As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TJ16 As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents TJ17 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TJ21 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TJ20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TJ19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TJ0 As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents T14 As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents T7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents T6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents T5 As System.Windows.Forms.CheckBox
    Friend WithEvents T15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents T4 As System.Windows.Forms.TextBox
    Friend WithEvents T102 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents T83 As System.Windows.Forms.Button
    Friend WithEvents T77 As System.Windows.Forms.Button
    Friend WithEvents T52 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents T67 As System.Windows.Forms.TextBox
    Friend WithEvents T72 As System.Windows.Forms.Button
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents T68 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents T69 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents T9 As System.Windows.Forms.TextBox
    Friend WithEvents T10 As System.Windows.Forms.Button
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents T11 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents T12 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents T45 As System.Windows.Forms.TextBox
    Friend WithEvents T32 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents T33 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents T27 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents T50 As System.Windows.Forms.TextBox
    Friend WithEvents T51 As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents T70 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents T71 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents LZhuangTai As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents T100 As System.Windows.Forms.ComboBox
    Friend WithEvents T103 As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents T104 As System.Windows.Forms.TextBox
    Friend WithEvents T119a As System.Windows.Forms.RadioButton
    Friend WithEvents T119b As System.Windows.Forms.RadioButton
    Friend WithEvents TJ42 As System.Windows.Forms.CheckBox
    Friend WithEvents TJ45 As System.Windows.Forms.ComboBox
    Friend WithEvents TJ44 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TJ43 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents T108 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents T109 As System.Windows.Forms.TextBox
    Friend WithEvents T110 As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents T111 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents T112 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents T113 As System.Windows.Forms.TextBox
    Friend WithEvents T114 As System.Windows.Forms.Button
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents T115 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents T116 As System.Windows.Forms.TextBox
    Friend WithEvents T107 As System.Windows.Forms.ComboBox
    Friend WithEvents T106 As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents T105 As System.Windows.Forms.CheckBox
    Friend WithEvents T117 As System.Windows.Forms.CheckBox
    Friend WithEvents T118 As System.Windows.Forms.CheckBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents TJ35 As System.Windows.Forms.ComboBox
    Friend WithEvents T94 As System.Windows.Forms.CheckBox
    Friend WithEvents T93 As System.Windows.Forms.CheckBox
    Friend WithEvents T121 As System.Windows.Forms.CheckBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents T122 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents T123 As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents T124 As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents T125 As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents T126 As System.Windows.Forms.TextBox
    Friend WithEvents T127 As System.Windows.Forms.CheckBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents T128 As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents T129 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents T130 As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents T131 As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents T132 As System.Windows.Forms.TextBox
    Friend WithEvents T133 As System.Windows.Forms.CheckBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents T134 As System.Windows.Forms.TextBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents T135 As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents T136 As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents T137 As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents T138 As System.Windows.Forms.TextBox
    Friend WithEvents T141 As System.Windows.Forms.CheckBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents T142 As System.Windows.Forms.CheckBox
    Friend WithEvents T143 As System.Windows.Forms.CheckBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents T144 As System.Windows.Forms.ComboBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents T145 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents T147 As System.Windows.Forms.CheckBox
    Friend WithEvents T146 As System.Windows.Forms.CheckBox
    Friend WithEvents T149 As System.Windows.Forms.CheckBox
    Friend WithEvents T148 As System.Windows.Forms.CheckBox
    Friend WithEvents T153 As System.Windows.Forms.CheckBox
    Friend WithEvents T152 As System.Windows.Forms.CheckBox
    Friend WithEvents T151 As System.Windows.Forms.CheckBox
    Friend WithEvents T150 As System.Windows.Forms.CheckBox

End Class
