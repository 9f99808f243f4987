<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.USA_TXT = New System.Windows.Forms.Label()
        Me.GMT_TXT = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.USA = New System.Windows.Forms.Label()
        Me.GMT = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.SWB1 = New System.Windows.Forms.Button()
        Me.SWB2 = New System.Windows.Forms.Button()
        Me.SWB3 = New System.Windows.Forms.Button()
        Me.SWB4 = New System.Windows.Forms.Button()
        Me.SWB5 = New System.Windows.Forms.Button()
        Me.SWB6 = New System.Windows.Forms.Button()
        Me.SWB7 = New System.Windows.Forms.Button()
        Me.SWB8 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SWA8 = New System.Windows.Forms.Button()
        Me.SWA7 = New System.Windows.Forms.Button()
        Me.SWA6 = New System.Windows.Forms.Button()
        Me.SWA5 = New System.Windows.Forms.Button()
        Me.SWA4 = New System.Windows.Forms.Button()
        Me.SWA3 = New System.Windows.Forms.Button()
        Me.SWA2 = New System.Windows.Forms.Button()
        Me.SWA1 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.KanTouroku = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SW_Option = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ELLEZO = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.MELTEVAN = New System.Windows.Forms.Button()
        Me.MITATIA = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimeOnOff = New System.Windows.Forms.CheckBox()
        Me.JST = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.JST_TXT = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(12, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "設定角度 = "
        Me.ToolTip1.SetToolTip(Me.Label2, "コントローラへの指示角度です。")
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(5, 44)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(317, 494)
        Me.TabControl1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TabControl1, "コントローラの各スイッチをＯＮ・ＯＦＦします。")
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.NumericUpDown1)
        Me.TabPage1.Controls.Add(Me.USA_TXT)
        Me.TabPage1.Controls.Add(Me.GMT_TXT)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.USA)
        Me.TabPage1.Controls.Add(Me.GMT)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(309, 464)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "　Ｒ　Ｔ　Ｃ　"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.NumericUpDown1.Location = New System.Drawing.Point(8, 45)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(42, 23)
        Me.NumericUpDown1.TabIndex = 16
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown1, "画像の大きさを設定します。（小）1 ⇔ 5（大）")
        Me.NumericUpDown1.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'USA_TXT
        '
        Me.USA_TXT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.USA_TXT.AutoSize = True
        Me.USA_TXT.BackColor = System.Drawing.Color.Blue
        Me.USA_TXT.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.USA_TXT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.USA_TXT.Location = New System.Drawing.Point(271, 96)
        Me.USA_TXT.Name = "USA_TXT"
        Me.USA_TXT.Size = New System.Drawing.Size(29, 11)
        Me.USA_TXT.TabIndex = 15
        Me.USA_TXT.Text = "USA"
        '
        'GMT_TXT
        '
        Me.GMT_TXT.AutoSize = True
        Me.GMT_TXT.BackColor = System.Drawing.Color.Blue
        Me.GMT_TXT.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GMT_TXT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GMT_TXT.Location = New System.Drawing.Point(10, 96)
        Me.GMT_TXT.Name = "GMT_TXT"
        Me.GMT_TXT.Size = New System.Drawing.Size(29, 11)
        Me.GMT_TXT.TabIndex = 14
        Me.GMT_TXT.Text = "GMT"
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button4.FlatAppearance.BorderSize = 3
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(230, 44)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(76, 25)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Button4"
        Me.ToolTip1.SetToolTip(Me.Button4, "接続招待の表示です。（コムポートへの接続をＯＮ・ＯＦＦします。）")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'USA
        '
        Me.USA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.USA.AutoSize = True
        Me.USA.BackColor = System.Drawing.Color.Blue
        Me.USA.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.USA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.USA.Location = New System.Drawing.Point(228, 79)
        Me.USA.Name = "USA"
        Me.USA.Size = New System.Drawing.Size(41, 16)
        Me.USA.TabIndex = 13
        Me.USA.Text = "USA"
        '
        'GMT
        '
        Me.GMT.AutoSize = True
        Me.GMT.BackColor = System.Drawing.Color.Blue
        Me.GMT.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GMT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GMT.Location = New System.Drawing.Point(8, 79)
        Me.GMT.Name = "GMT"
        Me.GMT.Size = New System.Drawing.Size(43, 16)
        Me.GMT.TabIndex = 12
        Me.GMT.Text = "GMT"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox4.Location = New System.Drawing.Point(3, 380)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(303, 81)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ﾛｰﾃｰﾀｰｵﾌﾟｼｮﾝ ｽｲｯﾁ"
        Me.ToolTip1.SetToolTip(Me.GroupBox4, "コントローラの各スイッチをＯＮ・ＯＦＦします。")
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.SWB1)
        Me.FlowLayoutPanel1.Controls.Add(Me.SWB2)
        Me.FlowLayoutPanel1.Controls.Add(Me.SWB3)
        Me.FlowLayoutPanel1.Controls.Add(Me.SWB4)
        Me.FlowLayoutPanel1.Controls.Add(Me.SWB5)
        Me.FlowLayoutPanel1.Controls.Add(Me.SWB6)
        Me.FlowLayoutPanel1.Controls.Add(Me.SWB7)
        Me.FlowLayoutPanel1.Controls.Add(Me.SWB8)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(297, 62)
        Me.FlowLayoutPanel1.TabIndex = 8
        '
        'SWB1
        '
        Me.SWB1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SWB1.Location = New System.Drawing.Point(3, 3)
        Me.SWB1.Name = "SWB1"
        Me.SWB1.Size = New System.Drawing.Size(57, 25)
        Me.SWB1.TabIndex = 1
        Me.SWB1.Text = "SW1"
        Me.SWB1.UseVisualStyleBackColor = False
        '
        'SWB2
        '
        Me.SWB2.Location = New System.Drawing.Point(66, 3)
        Me.SWB2.Name = "SWB2"
        Me.SWB2.Size = New System.Drawing.Size(57, 25)
        Me.SWB2.TabIndex = 2
        Me.SWB2.Text = "SW2"
        Me.SWB2.UseVisualStyleBackColor = True
        '
        'SWB3
        '
        Me.SWB3.Location = New System.Drawing.Point(129, 3)
        Me.SWB3.Name = "SWB3"
        Me.SWB3.Size = New System.Drawing.Size(57, 25)
        Me.SWB3.TabIndex = 3
        Me.SWB3.Text = "SW3"
        Me.SWB3.UseVisualStyleBackColor = True
        '
        'SWB4
        '
        Me.SWB4.Location = New System.Drawing.Point(192, 3)
        Me.SWB4.Name = "SWB4"
        Me.SWB4.Size = New System.Drawing.Size(57, 25)
        Me.SWB4.TabIndex = 4
        Me.SWB4.Text = "SW4"
        Me.SWB4.UseVisualStyleBackColor = True
        '
        'SWB5
        '
        Me.SWB5.Location = New System.Drawing.Point(3, 34)
        Me.SWB5.Name = "SWB5"
        Me.SWB5.Size = New System.Drawing.Size(57, 25)
        Me.SWB5.TabIndex = 5
        Me.SWB5.Text = "SW5"
        Me.SWB5.UseVisualStyleBackColor = True
        '
        'SWB6
        '
        Me.SWB6.Location = New System.Drawing.Point(66, 34)
        Me.SWB6.Name = "SWB6"
        Me.SWB6.Size = New System.Drawing.Size(57, 25)
        Me.SWB6.TabIndex = 6
        Me.SWB6.Text = "SW6"
        Me.SWB6.UseVisualStyleBackColor = True
        '
        'SWB7
        '
        Me.SWB7.Location = New System.Drawing.Point(129, 34)
        Me.SWB7.Name = "SWB7"
        Me.SWB7.Size = New System.Drawing.Size(57, 25)
        Me.SWB7.TabIndex = 7
        Me.SWB7.Text = "SW7"
        Me.SWB7.UseVisualStyleBackColor = True
        '
        'SWB8
        '
        Me.SWB8.Location = New System.Drawing.Point(192, 34)
        Me.SWB8.Name = "SWB8"
        Me.SWB8.Size = New System.Drawing.Size(57, 25)
        Me.SWB8.TabIndex = 8
        Me.SWB8.Text = "SW8"
        Me.SWB8.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"WORLD1.bmp", "WORLD2.bmp", "WORLD3.bmp", "WORLD4.bmp", "WORLD5.bmp"})
        Me.ComboBox1.Location = New System.Drawing.Point(52, 47)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(89, 21)
        Me.ComboBox1.TabIndex = 8
        Me.ComboBox1.Text = "地図選択"
        Me.ToolTip1.SetToolTip(Me.ComboBox1, "地図（画像）を選択してください。")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.WORLD1
        Me.PictureBox1.Location = New System.Drawing.Point(6, 74)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 300)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(202, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 24)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "000"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label1, "ローテーターの角度を表示します。")
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button3.Image = My.Resources.Resources.arw08rt
        Me.Button3.Location = New System.Drawing.Point(136, 12)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(59, 30)
        Me.Button3.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Button3, "右179度まで連続回転をします。「■」ボタンでストップします。")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Image = My.Resources.Resources.stp
        Me.Button2.Location = New System.Drawing.Point(71, 11)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(59, 30)
        Me.Button2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.Button2, "回転動作をストップします。")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Image = My.Resources.Resources.arw08lt
        Me.Button1.Location = New System.Drawing.Point(7, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(59, 30)
        Me.Button1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.Button1, "左184度まで連続回転をします。「■」ボタンでストップします。")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(309, 464)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = " 環境設定 "
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.SWA8)
        Me.GroupBox3.Controls.Add(Me.SWA7)
        Me.GroupBox3.Controls.Add(Me.SWA6)
        Me.GroupBox3.Controls.Add(Me.SWA5)
        Me.GroupBox3.Controls.Add(Me.SWA4)
        Me.GroupBox3.Controls.Add(Me.SWA3)
        Me.GroupBox3.Controls.Add(Me.SWA2)
        Me.GroupBox3.Controls.Add(Me.SWA1)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 226)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(293, 87)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ﾛｰﾃｰﾀｰｵﾌﾟｼｮﾝ ｽｲｯﾁ"
        '
        'SWA8
        '
        Me.SWA8.Location = New System.Drawing.Point(208, 53)
        Me.SWA8.Name = "SWA8"
        Me.SWA8.Size = New System.Drawing.Size(57, 25)
        Me.SWA8.TabIndex = 7
        Me.SWA8.Text = "SW8"
        Me.SWA8.UseVisualStyleBackColor = True
        '
        'SWA7
        '
        Me.SWA7.Location = New System.Drawing.Point(145, 53)
        Me.SWA7.Name = "SWA7"
        Me.SWA7.Size = New System.Drawing.Size(57, 25)
        Me.SWA7.TabIndex = 6
        Me.SWA7.Text = "SW7"
        Me.SWA7.UseVisualStyleBackColor = True
        '
        'SWA6
        '
        Me.SWA6.Location = New System.Drawing.Point(82, 53)
        Me.SWA6.Name = "SWA6"
        Me.SWA6.Size = New System.Drawing.Size(57, 25)
        Me.SWA6.TabIndex = 5
        Me.SWA6.Text = "SW6"
        Me.SWA6.UseVisualStyleBackColor = True
        '
        'SWA5
        '
        Me.SWA5.Location = New System.Drawing.Point(18, 53)
        Me.SWA5.Name = "SWA5"
        Me.SWA5.Size = New System.Drawing.Size(57, 25)
        Me.SWA5.TabIndex = 4
        Me.SWA5.Text = "SW5"
        Me.SWA5.UseVisualStyleBackColor = True
        '
        'SWA4
        '
        Me.SWA4.Location = New System.Drawing.Point(208, 23)
        Me.SWA4.Name = "SWA4"
        Me.SWA4.Size = New System.Drawing.Size(57, 25)
        Me.SWA4.TabIndex = 3
        Me.SWA4.Text = "SW4"
        Me.SWA4.UseVisualStyleBackColor = True
        '
        'SWA3
        '
        Me.SWA3.Location = New System.Drawing.Point(145, 23)
        Me.SWA3.Name = "SWA3"
        Me.SWA3.Size = New System.Drawing.Size(57, 25)
        Me.SWA3.TabIndex = 2
        Me.SWA3.Text = "SW3"
        Me.SWA3.UseVisualStyleBackColor = True
        '
        'SWA2
        '
        Me.SWA2.Location = New System.Drawing.Point(82, 23)
        Me.SWA2.Name = "SWA2"
        Me.SWA2.Size = New System.Drawing.Size(57, 25)
        Me.SWA2.TabIndex = 1
        Me.SWA2.Text = "SW2"
        Me.SWA2.UseVisualStyleBackColor = True
        '
        'SWA1
        '
        Me.SWA1.Location = New System.Drawing.Point(18, 23)
        Me.SWA1.Name = "SWA1"
        Me.SWA1.Size = New System.Drawing.Size(57, 25)
        Me.SWA1.TabIndex = 0
        Me.SWA1.Text = "SW1"
        Me.SWA1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 146)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(294, 74)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ﾛｰﾃｰﾀｰ設定"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "ｺﾏﾝﾄﾞ入力"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(170, 28)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(95, 25)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "ﾃﾞｰﾀ送信"
        Me.ToolTip1.SetToolTip(Me.Button8, "コマント゛をコントローラへ送信します。")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(95, 30)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(59, 23)
        Me.TextBox4.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TextBox4, "コントローラへのコマンド（「V」等）を入力してデータ送信ボタンを押してください。「Enter」は自動で付加されますので入力不要です。")
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.KanTouroku)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.SW_Option)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(292, 128)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "環境設定"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ 明朝", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(238, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "ﾎﾟｰﾄNo　　ﾎﾞｰﾚｲﾄ等　　  　　ｵﾌｾｯﾄ"
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(18, 23)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(97, 20)
        Me.ComboBox2.TabIndex = 9
        Me.ComboBox2.Text = "有効ﾎﾟｰﾄ選択"
        Me.ToolTip1.SetToolTip(Me.ComboBox2, "表示された有効ポートをクリックするとポート欄に取り込まれます。")
        '
        'KanTouroku
        '
        Me.KanTouroku.Location = New System.Drawing.Point(187, 94)
        Me.KanTouroku.Name = "KanTouroku"
        Me.KanTouroku.Size = New System.Drawing.Size(71, 28)
        Me.KanTouroku.TabIndex = 8
        Me.KanTouroku.Text = "登録"
        Me.ToolTip1.SetToolTip(Me.KanTouroku, "環境設定に登録します。（ボーレイト欄以外は、通常は各欄を設定変更すれば環境ファイルに自動登録されます。）")
        Me.KanTouroku.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(205, 64)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(52, 23)
        Me.TextBox3.TabIndex = 6
        Me.TextBox3.Text = "0"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox3, "アンテナのずれが有る場合に設定します。標準値は「0」")
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(74, 64)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(125, 23)
        Me.TextBox2.TabIndex = 5
        Me.TextBox2.Text = "9600,N,8,1"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox2, "通常は設定値で使用してください。（変更も可能です）　標準値は「9600,N,8,1」")
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(17, 64)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(51, 23)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SW_Option
        '
        Me.SW_Option.AutoSize = True
        Me.SW_Option.Location = New System.Drawing.Point(19, 93)
        Me.SW_Option.Name = "SW_Option"
        Me.SW_Option.Size = New System.Drawing.Size(102, 20)
        Me.SW_Option.TabIndex = 3
        Me.SW_Option.Text = "ｽｲｯﾁ表示"
        Me.ToolTip1.SetToolTip(Me.SW_Option, "チェックを入れると「ＲＴＣ」欄にローテーターオプションを表示します。")
        Me.SW_Option.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.ELLEZO)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.MELTEVAN)
        Me.TabPage3.Controls.Add(Me.MITATIA)
        Me.TabPage3.Controls.Add(Me.Button10)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(309, 464)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = " HLP"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 191)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(262, 47)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "　ただし、今後の開発はネットフレームワークを用いてバージョンアッフ゜を行っていきますので了解願います。"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(272, 68)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "　ＢＧＡＲＴＣには、ＶＢ６で作成した（「ＢＧＡＲＴＣ＿Ｊ（ＪＡ用）」、「ＢＧＡＲＴＣ＿Ｅ（ＤＸ）」）及びＶＳ2012のネットフレームワーク4.5で作成し" & _
    "た（「GALTEVIO」）が有りますので適宜選択いただきたいと思います。"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(211, 353)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 11)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "By　JA５BGA"
        '
        'ELLEZO
        '
        Me.ELLEZO.Location = New System.Drawing.Point(23, 311)
        Me.ELLEZO.Name = "ELLEZO"
        Me.ELLEZO.Size = New System.Drawing.Size(254, 28)
        Me.ELLEZO.TabIndex = 13
        Me.ELLEZO.Text = "ELLEZO　ホームページ"
        Me.ToolTip1.SetToolTip(Me.ELLEZO, "完成品コントローラを求めたい方はこちらです。")
        Me.ELLEZO.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(27, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(194, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "ＢＧＡＲＴＣ　Ver = 20131114"
        '
        'MELTEVAN
        '
        Me.MELTEVAN.Location = New System.Drawing.Point(23, 277)
        Me.MELTEVAN.Name = "MELTEVAN"
        Me.MELTEVAN.Size = New System.Drawing.Size(254, 28)
        Me.MELTEVAN.TabIndex = 3
        Me.MELTEVAN.Text = "MELTEVAN　ホームページ"
        Me.ToolTip1.SetToolTip(Me.MELTEVAN, "コントローラを自分で組み立てたい方はこちらです。")
        Me.MELTEVAN.UseVisualStyleBackColor = True
        '
        'MITATIA
        '
        Me.MITATIA.Location = New System.Drawing.Point(23, 243)
        Me.MITATIA.Name = "MITATIA"
        Me.MITATIA.Size = New System.Drawing.Size(254, 28)
        Me.MITATIA.TabIndex = 2
        Me.MITATIA.Text = "ＥＤＸＧ　ホームページ"
        Me.ToolTip1.SetToolTip(Me.MITATIA, "ＥＤＸＧ、ＢＧＡＬＯＧ、等ＪＡ５ＢＧＡ作成のホームページです。")
        Me.MITATIA.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(23, 86)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(254, 28)
        Me.Button10.TabIndex = 1
        Me.Button10.Text = "GALTEVIO バージョンアップ確認"
        Me.ToolTip1.SetToolTip(Me.Button10, "ダウンロードページを表示します。（上記の日付より新しい日付の「GALTEVIO_VUP」が有ればダウンロードして解凍後、必要ファイルを上書きして差し替えてくださ" & _
        "い。）")
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(23, 52)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(254, 28)
        Me.Button9.TabIndex = 0
        Me.Button9.Text = "ＢＧＡＲＴＣ マニアル"
        Me.ToolTip1.SetToolTip(Me.Button9, "インターネット経由でマニアルを表示します。")
        Me.Button9.UseVisualStyleBackColor = True
        '
        'SerialPort1
        '
        Me.SerialPort1.DtrEnable = True
        Me.SerialPort1.RtsEnable = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, "接続状態等のメッセージを表示します。")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(89, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 12)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Label5"
        Me.ToolTip1.SetToolTip(Me.Label5, "コントローラへの指示角度です。")
        '
        'TimeOnOff
        '
        Me.TimeOnOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TimeOnOff.AutoSize = True
        Me.TimeOnOff.Checked = True
        Me.TimeOnOff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TimeOnOff.Location = New System.Drawing.Point(310, 3)
        Me.TimeOnOff.Name = "TimeOnOff"
        Me.TimeOnOff.Size = New System.Drawing.Size(15, 14)
        Me.TimeOnOff.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.TimeOnOff, "レ = 時間を表示、　□ = 表示")
        Me.TimeOnOff.UseVisualStyleBackColor = True
        '
        'JST
        '
        Me.JST.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JST.AutoSize = True
        Me.JST.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.JST.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.JST.Location = New System.Drawing.Point(211, 19)
        Me.JST.Name = "JST"
        Me.JST.Size = New System.Drawing.Size(96, 19)
        Me.JST.TabIndex = 6
        Me.JST.Text = "JST_TIME"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'JST_TXT
        '
        Me.JST_TXT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JST_TXT.AutoSize = True
        Me.JST_TXT.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.JST_TXT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.JST_TXT.Location = New System.Drawing.Point(212, 4)
        Me.JST_TXT.Name = "JST_TXT"
        Me.JST_TXT.Size = New System.Drawing.Size(33, 13)
        Me.JST_TXT.TabIndex = 7
        Me.JST_TXT.Text = "JST"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(329, 543)
        Me.Controls.Add(Me.TimeOnOff)
        Me.Controls.Add(Me.JST_TXT)
        Me.Controls.Add(Me.JST)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "GALTEVIO"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SW_Option As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents KanTouroku As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SWA8 As System.Windows.Forms.Button
    Friend WithEvents SWA7 As System.Windows.Forms.Button
    Friend WithEvents SWA6 As System.Windows.Forms.Button
    Friend WithEvents SWA5 As System.Windows.Forms.Button
    Friend WithEvents SWA4 As System.Windows.Forms.Button
    Friend WithEvents SWA3 As System.Windows.Forms.Button
    Friend WithEvents SWA2 As System.Windows.Forms.Button
    Friend WithEvents SWA1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents MITATIA As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MELTEVAN As System.Windows.Forms.Button
    Friend WithEvents ELLEZO As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents JST As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GMT As System.Windows.Forms.Label
    Friend WithEvents JST_TXT As System.Windows.Forms.Label
    Friend WithEvents USA As System.Windows.Forms.Label
    Friend WithEvents USA_TXT As System.Windows.Forms.Label
    Friend WithEvents GMT_TXT As System.Windows.Forms.Label
    Friend WithEvents TimeOnOff As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents SWB1 As System.Windows.Forms.Button
    Friend WithEvents SWB2 As System.Windows.Forms.Button
    Friend WithEvents SWB3 As System.Windows.Forms.Button
    Friend WithEvents SWB4 As System.Windows.Forms.Button
    Friend WithEvents SWB5 As System.Windows.Forms.Button
    Friend WithEvents SWB6 As System.Windows.Forms.Button
    Friend WithEvents SWB7 As System.Windows.Forms.Button
    Friend WithEvents SWB8 As System.Windows.Forms.Button

    End Class
