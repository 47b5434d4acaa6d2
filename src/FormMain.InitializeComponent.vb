Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        GroupBox3 = New GroupBox()
        ProgressBarTX = New ProgressBar()
        ProgressBarRX = New ProgressBar()
        Label2 = New Label()
        Label4 = New Label()
        MenuStrip1 = New MenuStrip()
        FileToolStripMenuItem = New ToolStripMenuItem()
        ExitToolStripMenuItem = New ToolStripMenuItem()
        TimerECOMdetect = New Timer(components)
        TimerTX = New Timer(components)
        TimerCANrx = New Timer(components)
        GroupBox2 = New GroupBox()
        Label53 = New Label()
        Label54 = New Label()
        Label51 = New Label()
        Label52 = New Label()
        Label49 = New Label()
        Label50 = New Label()
        Label47 = New Label()
        Label48 = New Label()
        Label45 = New Label()
        Label46 = New Label()
        Label43 = New Label()
        Label44 = New Label()
        Label42 = New Label()
        Label41 = New Label()
        Label40 = New Label()
        Label39 = New Label()
        Label38 = New Label()
        Label36 = New Label()
        Label37 = New Label()
        Label8 = New Label()
        Label7 = New Label()
        Label6 = New Label()
        Label5 = New Label()
        Label3 = New Label()
        LabelButton1value = New Label()
        ProgressBar1 = New ProgressBar()
        TabControl1 = New TabControl()
        TabPage1 = New TabPage()
        GroupBox21 = New GroupBox()
        ComboBox19 = New ComboBox()
        Label65 = New Label()
        LabelBasicTXdata4 = New Label()
        ComboBox20 = New ComboBox()
        Label67 = New Label()
        ComboBox21 = New ComboBox()
        Label68 = New Label()
        ComboBox22 = New ComboBox()
        Label69 = New Label()
        ComboBox23 = New ComboBox()
        Label70 = New Label()
        ComboBox24 = New ComboBox()
        Label71 = New Label()
        GroupBox1 = New GroupBox()
        LabelBasicTXdata2 = New Label()
        Label64 = New Label()
        ComboBox18 = New ComboBox()
        Label63 = New Label()
        ComboBox17 = New ComboBox()
        Label62 = New Label()
        ComboBox16 = New ComboBox()
        Label61 = New Label()
        ComboBox15 = New ComboBox()
        Label60 = New Label()
        ComboBox14 = New ComboBox()
        Label59 = New Label()
        ComboBox13 = New ComboBox()
        GroupBox5 = New GroupBox()
        ComboBox1 = New ComboBox()
        Label57 = New Label()
        LabelBasicTXdata3 = New Label()
        ComboBox11 = New ComboBox()
        Label20 = New Label()
        ComboBox10 = New ComboBox()
        Label19 = New Label()
        ComboBox9 = New ComboBox()
        Label18 = New Label()
        ComboBox8 = New ComboBox()
        Label17 = New Label()
        ComboBox7 = New ComboBox()
        Label16 = New Label()
        GroupBox4 = New GroupBox()
        ComboBox12 = New ComboBox()
        Label58 = New Label()
        Label56 = New Label()
        ComboBoxBackLightColorBottom = New ComboBox()
        Label55 = New Label()
        Label9 = New Label()
        LabelBasicTXdata1 = New Label()
        ComboBoxBackLightColorTop = New ComboBox()
        ComboBox6 = New ComboBox()
        HScrollBar1 = New HScrollBar()
        Label15 = New Label()
        Label10 = New Label()
        ComboBox5 = New ComboBox()
        LabelBasicBrightness = New Label()
        Label14 = New Label()
        Label11 = New Label()
        ComboBox4 = New ComboBox()
        ComboBox2 = New ComboBox()
        Label13 = New Label()
        Label12 = New Label()
        ComboBox3 = New ComboBox()
        TabPage2 = New TabPage()
        GroupBox28 = New GroupBox()
        GroupBox42 = New GroupBox()
        Label105 = New Label()
        Label106 = New Label()
        Label107 = New Label()
        GroupBox43 = New GroupBox()
        Label108 = New Label()
        Label109 = New Label()
        Label110 = New Label()
        GroupBox41 = New GroupBox()
        Label102 = New Label()
        Label103 = New Label()
        Label104 = New Label()
        GroupBox40 = New GroupBox()
        Label99 = New Label()
        Label100 = New Label()
        Label101 = New Label()
        GroupBox39 = New GroupBox()
        Label96 = New Label()
        Label97 = New Label()
        Label98 = New Label()
        GroupBox38 = New GroupBox()
        Label93 = New Label()
        Label94 = New Label()
        Label95 = New Label()
        GroupBox37 = New GroupBox()
        Label90 = New Label()
        Label91 = New Label()
        Label92 = New Label()
        GroupBox36 = New GroupBox()
        Label87 = New Label()
        Label88 = New Label()
        Label89 = New Label()
        GroupBox35 = New GroupBox()
        Label84 = New Label()
        Label85 = New Label()
        Label86 = New Label()
        GroupBox34 = New GroupBox()
        Label81 = New Label()
        Label82 = New Label()
        Label83 = New Label()
        GroupBox33 = New GroupBox()
        Label78 = New Label()
        Label79 = New Label()
        Label80 = New Label()
        GroupBox32 = New GroupBox()
        Label75 = New Label()
        Label76 = New Label()
        Label77 = New Label()
        GroupBox31 = New GroupBox()
        Label72 = New Label()
        Label73 = New Label()
        Label74 = New Label()
        GroupBox30 = New GroupBox()
        Label33 = New Label()
        Label34 = New Label()
        Label66 = New Label()
        GroupBox29 = New GroupBox()
        Label32 = New Label()
        Label31 = New Label()
        Label30 = New Label()
        Label29 = New Label()
        Label28 = New Label()
        Label26 = New Label()
        HScrollBarBlue = New HScrollBar()
        HScrollBarGreen = New HScrollBar()
        HScrollBarRed = New HScrollBar()
        GroupBox6 = New GroupBox()
        CheckBox13 = New CheckBox()
        GroupBox27 = New GroupBox()
        Label25 = New Label()
        CheckBox14 = New CheckBox()
        CheckBox15 = New CheckBox()
        CheckBox10 = New CheckBox()
        GroupBox26 = New GroupBox()
        Label24 = New Label()
        CheckBox11 = New CheckBox()
        CheckBox12 = New CheckBox()
        CheckBox7 = New CheckBox()
        GroupBox25 = New GroupBox()
        Label23 = New Label()
        CheckBox8 = New CheckBox()
        CheckBox9 = New CheckBox()
        CheckBox4 = New CheckBox()
        GroupBox24 = New GroupBox()
        Label22 = New Label()
        CheckBox5 = New CheckBox()
        CheckBox6 = New CheckBox()
        CheckBox3 = New CheckBox()
        GroupBox23 = New GroupBox()
        Label21 = New Label()
        CheckBox2 = New CheckBox()
        CheckBox1 = New CheckBox()
        ColorDialog1 = New ColorDialog()
        Label1 = New Label()
        ComboBoxECOMselect = New ComboBox()
        ButtonOpenCOMs = New Button()
        ButtonCloseCOMs = New Button()
        TabControlCANinterface = New TabControl()
        TabPageECOMinterface = New TabPage()
        TabPageWaveShareInterface = New TabPage()
        ButtonRefreshCOMportsWaveShare = New Button()
        ComboBoxCOMportsWaveShare = New ComboBox()
        TextBoxcurrentCOMportWaveShare = New TextBox()
        Label27 = New Label()
        Label35 = New Label()
        SerialPort1 = New IO.Ports.SerialPort(components)
        GroupBox3.SuspendLayout()
        MenuStrip1.SuspendLayout()
        GroupBox2.SuspendLayout()
        TabControl1.SuspendLayout()
        TabPage1.SuspendLayout()
        GroupBox21.SuspendLayout()
        GroupBox1.SuspendLayout()
        GroupBox5.SuspendLayout()
        GroupBox4.SuspendLayout()
        TabPage2.SuspendLayout()
        GroupBox28.SuspendLayout()
        GroupBox42.SuspendLayout()
        GroupBox43.SuspendLayout()
        GroupBox41.SuspendLayout()
        GroupBox40.SuspendLayout()
        GroupBox39.SuspendLayout()
        GroupBox38.SuspendLayout()
        GroupBox37.SuspendLayout()
        GroupBox36.SuspendLayout()
        GroupBox35.SuspendLayout()
        GroupBox34.SuspendLayout()
        GroupBox33.SuspendLayout()
        GroupBox32.SuspendLayout()
        GroupBox31.SuspendLayout()
        GroupBox30.SuspendLayout()
        GroupBox29.SuspendLayout()
        GroupBox6.SuspendLayout()
        GroupBox27.SuspendLayout()
        GroupBox26.SuspendLayout()
        GroupBox25.SuspendLayout()
        GroupBox24.SuspendLayout()
        GroupBox23.SuspendLayout()
        TabControlCANinterface.SuspendLayout()
        TabPageECOMinterface.SuspendLayout()
        TabPageWaveShareInterface.SuspendLayout()
        SuspendLayout()
        ' 
        ' GroupBox3
        ' 
        GroupBox3.Controls.Add(ProgressBarTX)
        GroupBox3.Controls.Add(ProgressBarRX)
        GroupBox3.Controls.Add(Label2)
        GroupBox3.Controls.Add(Label4)
        GroupBox3.ForeColor = Color.FromArgb(CByte(0), CByte(64), CByte(0))
        GroupBox3.Location = New Point(489, 41)
        GroupBox3.Margin = New Padding(4)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Padding = New Padding(4)
        GroupBox3.Size = New Size(226, 114)
        GroupBox3.TabIndex = 5
        GroupBox3.TabStop = False
        GroupBox3.Text = "COM status"
        ' 
        ' ProgressBarTX
        ' 
        ProgressBarTX.ForeColor = Color.Lime
        ProgressBarTX.Location = New Point(97, 72)
        ProgressBarTX.Margin = New Padding(3, 2, 3, 2)
        ProgressBarTX.MarqueeAnimationSpeed = 1
        ProgressBarTX.Name = "ProgressBarTX"
        ProgressBarTX.Size = New Size(89, 18)
        ProgressBarTX.Step = 1
        ProgressBarTX.TabIndex = 7
        ' 
        ' ProgressBarRX
        ' 
        ProgressBarRX.ForeColor = Color.Lime
        ProgressBarRX.Location = New Point(97, 42)
        ProgressBarRX.Margin = New Padding(3, 2, 3, 2)
        ProgressBarRX.MarqueeAnimationSpeed = 1
        ProgressBarRX.Name = "ProgressBarRX"
        ProgressBarRX.Size = New Size(89, 18)
        ProgressBarRX.Step = 1
        ProgressBarRX.TabIndex = 6
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(20, 75)
        Label2.Margin = New Padding(4, 0, 4, 0)
        Label2.Name = "Label2"
        Label2.Size = New Size(71, 16)
        Label2.TabIndex = 5
        Label2.Text = "TX activity:"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New Point(20, 42)
        Label4.Margin = New Padding(4, 0, 4, 0)
        Label4.Name = "Label4"
        Label4.Size = New Size(72, 16)
        Label4.TabIndex = 3
        Label4.Text = "RX activity:"
        ' 
        ' MenuStrip1
        ' 
        MenuStrip1.ImageScalingSize = New Size(24, 24)
        MenuStrip1.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem})
        MenuStrip1.Location = New Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Padding = New Padding(5, 2, 0, 2)
        MenuStrip1.Size = New Size(1499, 29)
        MenuStrip1.TabIndex = 5
        MenuStrip1.Text = "MenuStrip1"
        ' 
        ' FileToolStripMenuItem
        ' 
        FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ExitToolStripMenuItem})
        FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        FileToolStripMenuItem.Size = New Size(48, 25)
        FileToolStripMenuItem.Text = "File"
        ' 
        ' ExitToolStripMenuItem
        ' 
        ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        ExitToolStripMenuItem.Size = New Size(118, 26)
        ExitToolStripMenuItem.Text = "Exit"
        ' 
        ' TimerTX
        ' 
        TimerTX.Enabled = True
        TimerTX.Interval = 50
        ' 
        ' TimerCANrx
        ' 
        TimerCANrx.Interval = 10
        ' 
        ' GroupBox2
        ' 
        GroupBox2.Controls.Add(Label53)
        GroupBox2.Controls.Add(Label54)
        GroupBox2.Controls.Add(Label51)
        GroupBox2.Controls.Add(Label52)
        GroupBox2.Controls.Add(Label49)
        GroupBox2.Controls.Add(Label50)
        GroupBox2.Controls.Add(Label47)
        GroupBox2.Controls.Add(Label48)
        GroupBox2.Controls.Add(Label45)
        GroupBox2.Controls.Add(Label46)
        GroupBox2.Controls.Add(Label43)
        GroupBox2.Controls.Add(Label44)
        GroupBox2.Controls.Add(Label42)
        GroupBox2.Controls.Add(Label41)
        GroupBox2.Controls.Add(Label40)
        GroupBox2.Controls.Add(Label39)
        GroupBox2.Controls.Add(Label38)
        GroupBox2.Controls.Add(Label36)
        GroupBox2.Controls.Add(Label37)
        GroupBox2.Controls.Add(Label8)
        GroupBox2.Controls.Add(Label7)
        GroupBox2.Controls.Add(Label6)
        GroupBox2.Controls.Add(Label5)
        GroupBox2.Controls.Add(Label3)
        GroupBox2.Controls.Add(LabelButton1value)
        GroupBox2.Controls.Add(ProgressBar1)
        GroupBox2.Location = New Point(722, 41)
        GroupBox2.Margin = New Padding(3, 2, 3, 2)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Padding = New Padding(3, 2, 3, 2)
        GroupBox2.Size = New Size(721, 191)
        GroupBox2.TabIndex = 6
        GroupBox2.TabStop = False
        GroupBox2.Text = "Button status"
        ' 
        ' Label53
        ' 
        Label53.AutoSize = True
        Label53.Location = New Point(604, 146)
        Label53.Name = "Label53"
        Label53.Size = New Size(23, 16)
        Label53.TabIndex = 30
        Label53.Text = "----"
        ' 
        ' Label54
        ' 
        Label54.AutoSize = True
        Label54.Location = New Point(459, 146)
        Label54.Name = "Label54"
        Label54.Size = New Size(68, 16)
        Label54.TabIndex = 29
        Label54.Text = "Button#12:"
        ' 
        ' Label51
        ' 
        Label51.AutoSize = True
        Label51.Location = New Point(604, 121)
        Label51.Name = "Label51"
        Label51.Size = New Size(23, 16)
        Label51.TabIndex = 28
        Label51.Text = "----"
        ' 
        ' Label52
        ' 
        Label52.AutoSize = True
        Label52.Location = New Point(459, 121)
        Label52.Name = "Label52"
        Label52.Size = New Size(68, 16)
        Label52.TabIndex = 27
        Label52.Text = "Button#11:"
        ' 
        ' Label49
        ' 
        Label49.AutoSize = True
        Label49.Location = New Point(604, 94)
        Label49.Name = "Label49"
        Label49.Size = New Size(23, 16)
        Label49.TabIndex = 26
        Label49.Text = "----"
        ' 
        ' Label50
        ' 
        Label50.AutoSize = True
        Label50.Location = New Point(459, 94)
        Label50.Name = "Label50"
        Label50.Size = New Size(68, 16)
        Label50.TabIndex = 25
        Label50.Text = "Button#10:"
        ' 
        ' Label47
        ' 
        Label47.AutoSize = True
        Label47.Location = New Point(604, 72)
        Label47.Name = "Label47"
        Label47.Size = New Size(23, 16)
        Label47.TabIndex = 24
        Label47.Text = "----"
        ' 
        ' Label48
        ' 
        Label48.AutoSize = True
        Label48.Location = New Point(459, 72)
        Label48.Name = "Label48"
        Label48.Size = New Size(61, 16)
        Label48.TabIndex = 23
        Label48.Text = "Button#9:"
        ' 
        ' Label45
        ' 
        Label45.AutoSize = True
        Label45.Location = New Point(604, 49)
        Label45.Name = "Label45"
        Label45.Size = New Size(23, 16)
        Label45.TabIndex = 22
        Label45.Text = "----"
        ' 
        ' Label46
        ' 
        Label46.AutoSize = True
        Label46.Location = New Point(459, 49)
        Label46.Name = "Label46"
        Label46.Size = New Size(61, 16)
        Label46.TabIndex = 21
        Label46.Text = "Button#8:"
        ' 
        ' Label43
        ' 
        Label43.AutoSize = True
        Label43.Location = New Point(604, 25)
        Label43.Name = "Label43"
        Label43.Size = New Size(23, 16)
        Label43.TabIndex = 20
        Label43.Text = "----"
        ' 
        ' Label44
        ' 
        Label44.AutoSize = True
        Label44.Location = New Point(459, 25)
        Label44.Name = "Label44"
        Label44.Size = New Size(61, 16)
        Label44.TabIndex = 19
        Label44.Text = "Button#7:"
        ' 
        ' Label42
        ' 
        Label42.AutoSize = True
        Label42.Location = New Point(161, 146)
        Label42.Name = "Label42"
        Label42.Size = New Size(23, 16)
        Label42.TabIndex = 18
        Label42.Text = "----"
        ' 
        ' Label41
        ' 
        Label41.AutoSize = True
        Label41.Location = New Point(161, 121)
        Label41.Name = "Label41"
        Label41.Size = New Size(23, 16)
        Label41.TabIndex = 17
        Label41.Text = "----"
        ' 
        ' Label40
        ' 
        Label40.AutoSize = True
        Label40.Location = New Point(161, 94)
        Label40.Name = "Label40"
        Label40.Size = New Size(23, 16)
        Label40.TabIndex = 16
        Label40.Text = "----"
        ' 
        ' Label39
        ' 
        Label39.AutoSize = True
        Label39.Location = New Point(161, 72)
        Label39.Name = "Label39"
        Label39.Size = New Size(23, 16)
        Label39.TabIndex = 15
        Label39.Text = "----"
        ' 
        ' Label38
        ' 
        Label38.AutoSize = True
        Label38.Location = New Point(161, 50)
        Label38.Name = "Label38"
        Label38.Size = New Size(23, 16)
        Label38.TabIndex = 14
        Label38.Text = "----"
        ' 
        ' Label36
        ' 
        Label36.AutoSize = True
        Label36.Location = New Point(161, 25)
        Label36.Name = "Label36"
        Label36.Size = New Size(23, 16)
        Label36.TabIndex = 13
        Label36.Text = "----"
        ' 
        ' Label37
        ' 
        Label37.AutoSize = True
        Label37.Location = New Point(16, 146)
        Label37.Name = "Label37"
        Label37.Size = New Size(61, 16)
        Label37.TabIndex = 12
        Label37.Text = "Button#6:"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Location = New Point(16, 121)
        Label8.Name = "Label8"
        Label8.Size = New Size(61, 16)
        Label8.TabIndex = 8
        Label8.Text = "Button#5:"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Location = New Point(16, 94)
        Label7.Name = "Label7"
        Label7.Size = New Size(61, 16)
        Label7.TabIndex = 7
        Label7.Text = "Button#4:"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Location = New Point(16, 72)
        Label6.Name = "Label6"
        Label6.Size = New Size(61, 16)
        Label6.TabIndex = 6
        Label6.Text = "Button#3:"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New Point(16, 49)
        Label5.Name = "Label5"
        Label5.Size = New Size(136, 16)
        Label5.TabIndex = 5
        Label5.Text = "Button#2 (decrement):"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(16, 25)
        Label3.Name = "Label3"
        Label3.Size = New Size(130, 16)
        Label3.TabIndex = 4
        Label3.Text = "Button#1 (increment):"
        ' 
        ' LabelButton1value
        ' 
        LabelButton1value.AutoSize = True
        LabelButton1value.Font = New Font("Microsoft Sans Serif", 7.8F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LabelButton1value.Location = New Point(395, 40)
        LabelButton1value.Name = "LabelButton1value"
        LabelButton1value.Size = New Size(15, 16)
        LabelButton1value.TabIndex = 2
        LabelButton1value.Text = "0"
        ' 
        ' ProgressBar1
        ' 
        ProgressBar1.Location = New Point(201, 40)
        ProgressBar1.Margin = New Padding(3, 2, 3, 2)
        ProgressBar1.Maximum = 5000
        ProgressBar1.Name = "ProgressBar1"
        ProgressBar1.Size = New Size(188, 18)
        ProgressBar1.TabIndex = 1
        ' 
        ' TabControl1
        ' 
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Location = New Point(18, 235)
        TabControl1.Margin = New Padding(3, 2, 3, 2)
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(1478, 571)
        TabControl1.TabIndex = 7
        ' 
        ' TabPage1
        ' 
        TabPage1.Controls.Add(GroupBox21)
        TabPage1.Controls.Add(GroupBox1)
        TabPage1.Controls.Add(GroupBox5)
        TabPage1.Controls.Add(GroupBox4)
        TabPage1.Location = New Point(4, 25)
        TabPage1.Margin = New Padding(3, 2, 3, 2)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(3, 2, 3, 2)
        TabPage1.Size = New Size(1470, 542)
        TabPage1.TabIndex = 0
        TabPage1.Text = "Basic LED colours and control"
        TabPage1.UseVisualStyleBackColor = True
        ' 
        ' GroupBox21
        ' 
        GroupBox21.Controls.Add(ComboBox19)
        GroupBox21.Controls.Add(Label65)
        GroupBox21.Controls.Add(LabelBasicTXdata4)
        GroupBox21.Controls.Add(ComboBox20)
        GroupBox21.Controls.Add(Label67)
        GroupBox21.Controls.Add(ComboBox21)
        GroupBox21.Controls.Add(Label68)
        GroupBox21.Controls.Add(ComboBox22)
        GroupBox21.Controls.Add(Label69)
        GroupBox21.Controls.Add(ComboBox23)
        GroupBox21.Controls.Add(Label70)
        GroupBox21.Controls.Add(ComboBox24)
        GroupBox21.Controls.Add(Label71)
        GroupBox21.Location = New Point(1185, 22)
        GroupBox21.Margin = New Padding(3, 2, 3, 2)
        GroupBox21.Name = "GroupBox21"
        GroupBox21.Padding = New Padding(3, 2, 3, 2)
        GroupBox21.Size = New Size(278, 382)
        GroupBox21.TabIndex = 19
        GroupBox21.TabStop = False
        GroupBox21.Text = "PGN 65284 (0xFF04): Status light control#2"
        ' 
        ' ComboBox19
        ' 
        ComboBox19.FormattingEnabled = True
        ComboBox19.Items.AddRange(New Object() {"Off", "On", "Flash 1Hz", "Flash 5Hz"})
        ComboBox19.Location = New Point(122, 304)
        ComboBox19.Margin = New Padding(3, 2, 3, 2)
        ComboBox19.Name = "ComboBox19"
        ComboBox19.Size = New Size(143, 24)
        ComboBox19.TabIndex = 18
        ComboBox19.Text = "Select..."
        ' 
        ' Label65
        ' 
        Label65.AutoSize = True
        Label65.Location = New Point(11, 307)
        Label65.Name = "Label65"
        Label65.Size = New Size(100, 16)
        Label65.TabIndex = 17
        Label65.Text = "Status LED #12:"
        ' 
        ' LabelBasicTXdata4
        ' 
        LabelBasicTXdata4.AutoSize = True
        LabelBasicTXdata4.Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LabelBasicTXdata4.Location = New Point(6, 342)
        LabelBasicTXdata4.Name = "LabelBasicTXdata4"
        LabelBasicTXdata4.Size = New Size(86, 20)
        LabelBasicTXdata4.TabIndex = 16
        LabelBasicTXdata4.Text = "TX data: "
        ' 
        ' ComboBox20
        ' 
        ComboBox20.FormattingEnabled = True
        ComboBox20.Items.AddRange(New Object() {"Off", "On", "Flash 1Hz", "Flash 5Hz"})
        ComboBox20.Location = New Point(122, 265)
        ComboBox20.Margin = New Padding(3, 2, 3, 2)
        ComboBox20.Name = "ComboBox20"
        ComboBox20.Size = New Size(143, 24)
        ComboBox20.TabIndex = 10
        ComboBox20.Text = "Select..."
        ' 
        ' Label67
        ' 
        Label67.AutoSize = True
        Label67.Location = New Point(11, 268)
        Label67.Name = "Label67"
        Label67.Size = New Size(100, 16)
        Label67.TabIndex = 9
        Label67.Text = "Status LED #11:"
        ' 
        ' ComboBox21
        ' 
        ComboBox21.FormattingEnabled = True
        ComboBox21.Items.AddRange(New Object() {"Off", "On", "Flash 1Hz", "Flash 5Hz"})
        ComboBox21.Location = New Point(122, 226)
        ComboBox21.Margin = New Padding(3, 2, 3, 2)
        ComboBox21.Name = "ComboBox21"
        ComboBox21.Size = New Size(143, 24)
        ComboBox21.TabIndex = 8
        ComboBox21.Text = "Select..."
        ' 
        ' Label68
        ' 
        Label68.AutoSize = True
        Label68.Location = New Point(11, 229)
        Label68.Name = "Label68"
        Label68.Size = New Size(100, 16)
        Label68.TabIndex = 7
        Label68.Text = "Status LED #10:"
        ' 
        ' ComboBox22
        ' 
        ComboBox22.FormattingEnabled = True
        ComboBox22.Items.AddRange(New Object() {"Off", "On", "Flash 1Hz", "Flash 5Hz"})
        ComboBox22.Location = New Point(122, 187)
        ComboBox22.Margin = New Padding(3, 2, 3, 2)
        ComboBox22.Name = "ComboBox22"
        ComboBox22.Size = New Size(143, 24)
        ComboBox22.TabIndex = 6
        ComboBox22.Text = "Select..."
        ' 
        ' Label69
        ' 
        Label69.AutoSize = True
        Label69.Location = New Point(11, 189)
        Label69.Name = "Label69"
        Label69.Size = New Size(93, 16)
        Label69.TabIndex = 5
        Label69.Text = "Status LED #9:"
        ' 
        ' ComboBox23
        ' 
        ComboBox23.FormattingEnabled = True
        ComboBox23.Items.AddRange(New Object() {"Off", "On", "Flash 1Hz", "Flash 5Hz"})
        ComboBox23.Location = New Point(122, 147)
        ComboBox23.Margin = New Padding(3, 2, 3, 2)
        ComboBox23.Name = "ComboBox23"
        ComboBox23.Size = New Size(143, 24)
        ComboBox23.TabIndex = 4
        ComboBox23.Text = "Select..."
        ' 
        ' Label70
        ' 
        Label70.AutoSize = True
        Label70.Location = New Point(11, 149)
        Label70.Name = "Label70"
        Label70.Size = New Size(93, 16)
        Label70.TabIndex = 3
        Label70.Text = "Status LED #8:"
        ' 
        ' ComboBox24
        ' 
        ComboBox24.FormattingEnabled = True
        ComboBox24.Items.AddRange(New Object() {"Off", "On", "Flash 1Hz", "Flash 5Hz"})
        ComboBox24.Location = New Point(122, 109)
        ComboBox24.Margin = New Padding(3, 2, 3, 2)
        ComboBox24.Name = "ComboBox24"
        ComboBox24.Size = New Size(143, 24)
        ComboBox24.TabIndex = 2
        ComboBox24.Text = "Select..."
        ' 
        ' Label71
        ' 
        Label71.AutoSize = True
        Label71.Location = New Point(11, 112)
        Label71.Name = "Label71"
        Label71.Size = New Size(93, 16)
        Label71.TabIndex = 0
        Label71.Text = "Status LED #7:"
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Controls.Add(LabelBasicTXdata2)
        GroupBox1.Controls.Add(Label64)
        GroupBox1.Controls.Add(ComboBox18)
        GroupBox1.Controls.Add(Label63)
        GroupBox1.Controls.Add(ComboBox17)
        GroupBox1.Controls.Add(Label62)
        GroupBox1.Controls.Add(ComboBox16)
        GroupBox1.Controls.Add(Label61)
        GroupBox1.Controls.Add(ComboBox15)
        GroupBox1.Controls.Add(Label60)
        GroupBox1.Controls.Add(ComboBox14)
        GroupBox1.Controls.Add(Label59)
        GroupBox1.Controls.Add(ComboBox13)
        GroupBox1.Location = New Point(520, 22)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(332, 382)
        GroupBox1.TabIndex = 18
        GroupBox1.TabStop = False
        GroupBox1.Text = "PGN65282 (0xFF02) Status light setup#2"
        ' 
        ' LabelBasicTXdata2
        ' 
        LabelBasicTXdata2.AutoSize = True
        LabelBasicTXdata2.Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LabelBasicTXdata2.Location = New Point(6, 342)
        LabelBasicTXdata2.Name = "LabelBasicTXdata2"
        LabelBasicTXdata2.Size = New Size(86, 20)
        LabelBasicTXdata2.TabIndex = 19
        LabelBasicTXdata2.Text = "TX data: "
        ' 
        ' Label64
        ' 
        Label64.AutoSize = True
        Label64.Location = New Point(6, 306)
        Label64.Name = "Label64"
        Label64.Size = New Size(137, 16)
        Label64.TabIndex = 17
        Label64.Text = "Status LED#12 colour:"
        ' 
        ' ComboBox18
        ' 
        ComboBox18.FormattingEnabled = True
        ComboBox18.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBox18.Location = New Point(182, 304)
        ComboBox18.Margin = New Padding(3, 2, 3, 2)
        ComboBox18.Name = "ComboBox18"
        ComboBox18.Size = New Size(143, 24)
        ComboBox18.TabIndex = 18
        ComboBox18.Text = "Select..."
        ' 
        ' Label63
        ' 
        Label63.AutoSize = True
        Label63.Location = New Point(6, 269)
        Label63.Name = "Label63"
        Label63.Size = New Size(137, 16)
        Label63.TabIndex = 15
        Label63.Text = "Status LED#11 colour:"
        ' 
        ' ComboBox17
        ' 
        ComboBox17.FormattingEnabled = True
        ComboBox17.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBox17.Location = New Point(182, 267)
        ComboBox17.Margin = New Padding(3, 2, 3, 2)
        ComboBox17.Name = "ComboBox17"
        ComboBox17.Size = New Size(143, 24)
        ComboBox17.TabIndex = 16
        ComboBox17.Text = "Select..."
        ' 
        ' Label62
        ' 
        Label62.AutoSize = True
        Label62.Location = New Point(6, 230)
        Label62.Name = "Label62"
        Label62.Size = New Size(137, 16)
        Label62.TabIndex = 13
        Label62.Text = "Status LED#10 colour:"
        ' 
        ' ComboBox16
        ' 
        ComboBox16.FormattingEnabled = True
        ComboBox16.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBox16.Location = New Point(182, 228)
        ComboBox16.Margin = New Padding(3, 2, 3, 2)
        ComboBox16.Name = "ComboBox16"
        ComboBox16.Size = New Size(143, 24)
        ComboBox16.TabIndex = 14
        ComboBox16.Text = "Select..."
        ' 
        ' Label61
        ' 
        Label61.AutoSize = True
        Label61.Location = New Point(6, 191)
        Label61.Name = "Label61"
        Label61.Size = New Size(130, 16)
        Label61.TabIndex = 11
        Label61.Text = "Status LED#9 colour:"
        ' 
        ' ComboBox15
        ' 
        ComboBox15.FormattingEnabled = True
        ComboBox15.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBox15.Location = New Point(182, 189)
        ComboBox15.Margin = New Padding(3, 2, 3, 2)
        ComboBox15.Name = "ComboBox15"
        ComboBox15.Size = New Size(143, 24)
        ComboBox15.TabIndex = 12
        ComboBox15.Text = "Select..."
        ' 
        ' Label60
        ' 
        Label60.AutoSize = True
        Label60.Location = New Point(6, 152)
        Label60.Name = "Label60"
        Label60.Size = New Size(130, 16)
        Label60.TabIndex = 9
        Label60.Text = "Status LED#8 colour:"
        ' 
        ' ComboBox14
        ' 
        ComboBox14.FormattingEnabled = True
        ComboBox14.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBox14.Location = New Point(182, 150)
        ComboBox14.Margin = New Padding(3, 2, 3, 2)
        ComboBox14.Name = "ComboBox14"
        ComboBox14.Size = New Size(143, 24)
        ComboBox14.TabIndex = 10
        ComboBox14.Text = "Select..."
        ' 
        ' Label59
        ' 
        Label59.AutoSize = True
        Label59.Location = New Point(6, 113)
        Label59.Name = "Label59"
        Label59.Size = New Size(130, 16)
        Label59.TabIndex = 7
        Label59.Text = "Status LED#7 colour:"
        ' 
        ' ComboBox13
        ' 
        ComboBox13.FormattingEnabled = True
        ComboBox13.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBox13.Location = New Point(182, 111)
        ComboBox13.Margin = New Padding(3, 2, 3, 2)
        ComboBox13.Name = "ComboBox13"
        ComboBox13.Size = New Size(143, 24)
        ComboBox13.TabIndex = 8
        ComboBox13.Text = "Select..."
        ' 
        ' GroupBox5
        ' 
        GroupBox5.Controls.Add(ComboBox1)
        GroupBox5.Controls.Add(Label57)
        GroupBox5.Controls.Add(LabelBasicTXdata3)
        GroupBox5.Controls.Add(ComboBox11)
        GroupBox5.Controls.Add(Label20)
        GroupBox5.Controls.Add(ComboBox10)
        GroupBox5.Controls.Add(Label19)
        GroupBox5.Controls.Add(ComboBox9)
        GroupBox5.Controls.Add(Label18)
        GroupBox5.Controls.Add(ComboBox8)
        GroupBox5.Controls.Add(Label17)
        GroupBox5.Controls.Add(ComboBox7)
        GroupBox5.Controls.Add(Label16)
        GroupBox5.Location = New Point(864, 22)
        GroupBox5.Margin = New Padding(3, 2, 3, 2)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Padding = New Padding(3, 2, 3, 2)
        GroupBox5.Size = New Size(278, 382)
        GroupBox5.TabIndex = 17
        GroupBox5.TabStop = False
        GroupBox5.Text = "PGN 65283 (0xFF03): Status light control#1"
        ' 
        ' ComboBox1
        ' 
        ComboBox1.FormattingEnabled = True
        ComboBox1.Items.AddRange(New Object() {"Off", "On", "Flash 1Hz", "Flash 5Hz"})
        ComboBox1.Location = New Point(121, 305)
        ComboBox1.Margin = New Padding(3, 2, 3, 2)
        ComboBox1.Name = "ComboBox1"
        ComboBox1.Size = New Size(143, 24)
        ComboBox1.TabIndex = 18
        ComboBox1.Text = "Select..."
        ' 
        ' Label57
        ' 
        Label57.AutoSize = True
        Label57.Location = New Point(10, 308)
        Label57.Name = "Label57"
        Label57.Size = New Size(93, 16)
        Label57.TabIndex = 17
        Label57.Text = "Status LED #6:"
        ' 
        ' LabelBasicTXdata3
        ' 
        LabelBasicTXdata3.AutoSize = True
        LabelBasicTXdata3.Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LabelBasicTXdata3.Location = New Point(6, 342)
        LabelBasicTXdata3.Name = "LabelBasicTXdata3"
        LabelBasicTXdata3.Size = New Size(86, 20)
        LabelBasicTXdata3.TabIndex = 16
        LabelBasicTXdata3.Text = "TX data: "
        ' 
        ' ComboBox11
        ' 
        ComboBox11.FormattingEnabled = True
        ComboBox11.Items.AddRange(New Object() {"Off", "On", "Flash 1Hz", "Flash 5Hz"})
        ComboBox11.Location = New Point(121, 266)
        ComboBox11.Margin = New Padding(3, 2, 3, 2)
        ComboBox11.Name = "ComboBox11"
        ComboBox11.Size = New Size(143, 24)
        ComboBox11.TabIndex = 10
        ComboBox11.Text = "Select..."
        ' 
        ' Label20
        ' 
        Label20.AutoSize = True
        Label20.Location = New Point(10, 269)
        Label20.Name = "Label20"
        Label20.Size = New Size(93, 16)
        Label20.TabIndex = 9
        Label20.Text = "Status LED #5:"
        ' 
        ' ComboBox10
        ' 
        ComboBox10.FormattingEnabled = True
        ComboBox10.Items.AddRange(New Object() {"Off", "On", "Flash 1Hz", "Flash 5Hz"})
        ComboBox10.Location = New Point(121, 227)
        ComboBox10.Margin = New Padding(3, 2, 3, 2)
        ComboBox10.Name = "ComboBox10"
        ComboBox10.Size = New Size(143, 24)
        ComboBox10.TabIndex = 8
        ComboBox10.Text = "Select..."
        ' 
        ' Label19
        ' 
        Label19.AutoSize = True
        Label19.Location = New Point(10, 230)
        Label19.Name = "Label19"
        Label19.Size = New Size(93, 16)
        Label19.TabIndex = 7
        Label19.Text = "Status LED #4:"
        ' 
        ' ComboBox9
        ' 
        ComboBox9.FormattingEnabled = True
        ComboBox9.Items.AddRange(New Object() {"Off", "On", "Flash 1Hz", "Flash 5Hz"})
        ComboBox9.Location = New Point(121, 188)
        ComboBox9.Margin = New Padding(3, 2, 3, 2)
        ComboBox9.Name = "ComboBox9"
        ComboBox9.Size = New Size(143, 24)
        ComboBox9.TabIndex = 6
        ComboBox9.Text = "Select..."
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.Location = New Point(10, 190)
        Label18.Name = "Label18"
        Label18.Size = New Size(93, 16)
        Label18.TabIndex = 5
        Label18.Text = "Status LED #3:"
        ' 
        ' ComboBox8
        ' 
        ComboBox8.FormattingEnabled = True
        ComboBox8.Items.AddRange(New Object() {"Off", "On", "Flash 1Hz", "Flash 5Hz"})
        ComboBox8.Location = New Point(121, 148)
        ComboBox8.Margin = New Padding(3, 2, 3, 2)
        ComboBox8.Name = "ComboBox8"
        ComboBox8.Size = New Size(143, 24)
        ComboBox8.TabIndex = 4
        ComboBox8.Text = "Select..."
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.Location = New Point(10, 150)
        Label17.Name = "Label17"
        Label17.Size = New Size(93, 16)
        Label17.TabIndex = 3
        Label17.Text = "Status LED #2:"
        ' 
        ' ComboBox7
        ' 
        ComboBox7.FormattingEnabled = True
        ComboBox7.Items.AddRange(New Object() {"Off", "On", "Flash 1Hz", "Flash 5Hz"})
        ComboBox7.Location = New Point(121, 110)
        ComboBox7.Margin = New Padding(3, 2, 3, 2)
        ComboBox7.Name = "ComboBox7"
        ComboBox7.Size = New Size(143, 24)
        ComboBox7.TabIndex = 2
        ComboBox7.Text = "Select..."
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Location = New Point(10, 113)
        Label16.Name = "Label16"
        Label16.Size = New Size(93, 16)
        Label16.TabIndex = 0
        Label16.Text = "Status LED #1:"
        ' 
        ' GroupBox4
        ' 
        GroupBox4.Controls.Add(ComboBox12)
        GroupBox4.Controls.Add(Label58)
        GroupBox4.Controls.Add(Label56)
        GroupBox4.Controls.Add(ComboBoxBackLightColorBottom)
        GroupBox4.Controls.Add(Label55)
        GroupBox4.Controls.Add(Label9)
        GroupBox4.Controls.Add(LabelBasicTXdata1)
        GroupBox4.Controls.Add(ComboBoxBackLightColorTop)
        GroupBox4.Controls.Add(ComboBox6)
        GroupBox4.Controls.Add(HScrollBar1)
        GroupBox4.Controls.Add(Label15)
        GroupBox4.Controls.Add(Label10)
        GroupBox4.Controls.Add(ComboBox5)
        GroupBox4.Controls.Add(LabelBasicBrightness)
        GroupBox4.Controls.Add(Label14)
        GroupBox4.Controls.Add(Label11)
        GroupBox4.Controls.Add(ComboBox4)
        GroupBox4.Controls.Add(ComboBox2)
        GroupBox4.Controls.Add(Label13)
        GroupBox4.Controls.Add(Label12)
        GroupBox4.Controls.Add(ComboBox3)
        GroupBox4.Location = New Point(3, 22)
        GroupBox4.Margin = New Padding(3, 2, 3, 2)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Padding = New Padding(3, 2, 3, 2)
        GroupBox4.Size = New Size(505, 382)
        GroupBox4.TabIndex = 16
        GroupBox4.TabStop = False
        GroupBox4.Text = "PGN 65281 (0xFF01): Basic setup"
        ' 
        ' ComboBox12
        ' 
        ComboBox12.FormattingEnabled = True
        ComboBox12.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBox12.Location = New Point(196, 303)
        ComboBox12.Margin = New Padding(3, 2, 3, 2)
        ComboBox12.Name = "ComboBox12"
        ComboBox12.Size = New Size(143, 24)
        ComboBox12.TabIndex = 20
        ComboBox12.Text = "Select..."
        ' 
        ' Label58
        ' 
        Label58.AutoSize = True
        Label58.Location = New Point(20, 306)
        Label58.Name = "Label58"
        Label58.Size = New Size(130, 16)
        Label58.TabIndex = 19
        Label58.Text = "Status LED#6 colour:"
        ' 
        ' Label56
        ' 
        Label56.AutoSize = True
        Label56.Location = New Point(384, 19)
        Label56.Name = "Label56"
        Label56.Size = New Size(86, 16)
        Label56.TabIndex = 18
        Label56.Text = "(Bottom LED)"
        ' 
        ' ComboBoxBackLightColorBottom
        ' 
        ComboBoxBackLightColorBottom.FormattingEnabled = True
        ComboBoxBackLightColorBottom.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBoxBackLightColorBottom.Location = New Point(354, 37)
        ComboBoxBackLightColorBottom.Margin = New Padding(3, 2, 3, 2)
        ComboBoxBackLightColorBottom.Name = "ComboBoxBackLightColorBottom"
        ComboBoxBackLightColorBottom.Size = New Size(143, 24)
        ComboBoxBackLightColorBottom.TabIndex = 17
        ComboBoxBackLightColorBottom.Text = "Select..."
        ' 
        ' Label55
        ' 
        Label55.AutoSize = True
        Label55.Location = New Point(233, 19)
        Label55.Name = "Label55"
        Label55.Size = New Size(69, 16)
        Label55.TabIndex = 16
        Label55.Text = "(Top LED)"
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Location = New Point(20, 39)
        Label9.Name = "Label9"
        Label9.Size = New Size(105, 16)
        Label9.TabIndex = 0
        Label9.Text = "Backlight colour:"
        ' 
        ' LabelBasicTXdata1
        ' 
        LabelBasicTXdata1.AutoSize = True
        LabelBasicTXdata1.Font = New Font("Microsoft Sans Serif", 10F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LabelBasicTXdata1.Location = New Point(19, 342)
        LabelBasicTXdata1.Name = "LabelBasicTXdata1"
        LabelBasicTXdata1.Size = New Size(86, 20)
        LabelBasicTXdata1.TabIndex = 15
        LabelBasicTXdata1.Text = "TX data: "
        ' 
        ' ComboBoxBackLightColorTop
        ' 
        ComboBoxBackLightColorTop.FormattingEnabled = True
        ComboBoxBackLightColorTop.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBoxBackLightColorTop.Location = New Point(196, 37)
        ComboBoxBackLightColorTop.Margin = New Padding(3, 2, 3, 2)
        ComboBoxBackLightColorTop.Name = "ComboBoxBackLightColorTop"
        ComboBoxBackLightColorTop.Size = New Size(143, 24)
        ComboBoxBackLightColorTop.TabIndex = 1
        ComboBoxBackLightColorTop.Text = "Select..."
        ' 
        ' ComboBox6
        ' 
        ComboBox6.FormattingEnabled = True
        ComboBox6.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBox6.Location = New Point(196, 266)
        ComboBox6.Margin = New Padding(3, 2, 3, 2)
        ComboBox6.Name = "ComboBox6"
        ComboBox6.Size = New Size(143, 24)
        ComboBox6.TabIndex = 14
        ComboBox6.Text = "Select..."
        ' 
        ' HScrollBar1
        ' 
        HScrollBar1.LargeChange = 1
        HScrollBar1.Location = New Point(196, 72)
        HScrollBar1.Name = "HScrollBar1"
        HScrollBar1.Size = New Size(257, 26)
        HScrollBar1.TabIndex = 2
        HScrollBar1.Value = 25
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Location = New Point(20, 269)
        Label15.Name = "Label15"
        Label15.Size = New Size(130, 16)
        Label15.TabIndex = 13
        Label15.Text = "Status LED#5 colour:"
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Location = New Point(20, 77)
        Label10.Name = "Label10"
        Label10.Size = New Size(101, 16)
        Label10.TabIndex = 3
        Label10.Text = "LED brightness:"
        ' 
        ' ComboBox5
        ' 
        ComboBox5.FormattingEnabled = True
        ComboBox5.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBox5.Location = New Point(196, 229)
        ComboBox5.Margin = New Padding(3, 2, 3, 2)
        ComboBox5.Name = "ComboBox5"
        ComboBox5.Size = New Size(143, 24)
        ComboBox5.TabIndex = 12
        ComboBox5.Text = "Select..."
        ' 
        ' LabelBasicBrightness
        ' 
        LabelBasicBrightness.AutoSize = True
        LabelBasicBrightness.Location = New Point(456, 77)
        LabelBasicBrightness.Name = "LabelBasicBrightness"
        LabelBasicBrightness.Size = New Size(33, 16)
        LabelBasicBrightness.TabIndex = 4
        LabelBasicBrightness.Text = "25%"
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Location = New Point(20, 231)
        Label14.Name = "Label14"
        Label14.Size = New Size(130, 16)
        Label14.TabIndex = 11
        Label14.Text = "Status LED#4 colour:"
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Location = New Point(20, 112)
        Label11.Name = "Label11"
        Label11.Size = New Size(130, 16)
        Label11.TabIndex = 5
        Label11.Text = "Status LED#1 colour:"
        ' 
        ' ComboBox4
        ' 
        ComboBox4.FormattingEnabled = True
        ComboBox4.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBox4.Location = New Point(196, 188)
        ComboBox4.Margin = New Padding(3, 2, 3, 2)
        ComboBox4.Name = "ComboBox4"
        ComboBox4.Size = New Size(143, 24)
        ComboBox4.TabIndex = 10
        ComboBox4.Text = "Select..."
        ' 
        ' ComboBox2
        ' 
        ComboBox2.FormattingEnabled = True
        ComboBox2.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBox2.Location = New Point(196, 110)
        ComboBox2.Margin = New Padding(3, 2, 3, 2)
        ComboBox2.Name = "ComboBox2"
        ComboBox2.Size = New Size(143, 24)
        ComboBox2.TabIndex = 6
        ComboBox2.Text = "Select..."
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Location = New Point(20, 190)
        Label13.Name = "Label13"
        Label13.Size = New Size(130, 16)
        Label13.TabIndex = 9
        Label13.Text = "Status LED#3 colour:"
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Location = New Point(20, 151)
        Label12.Name = "Label12"
        Label12.Size = New Size(130, 16)
        Label12.TabIndex = 7
        Label12.Text = "Status LED#2 colour:"
        ' 
        ' ComboBox3
        ' 
        ComboBox3.FormattingEnabled = True
        ComboBox3.Items.AddRange(New Object() {"Off", "Red", "Amber", "Green", "Blue", "Yellow", "Purple", "Cyan", "White"})
        ComboBox3.Location = New Point(196, 149)
        ComboBox3.Margin = New Padding(3, 2, 3, 2)
        ComboBox3.Name = "ComboBox3"
        ComboBox3.Size = New Size(143, 24)
        ComboBox3.TabIndex = 8
        ComboBox3.Text = "Select..."
        ' 
        ' TabPage2
        ' 
        TabPage2.Controls.Add(GroupBox28)
        TabPage2.Controls.Add(Label29)
        TabPage2.Controls.Add(Label28)
        TabPage2.Controls.Add(Label26)
        TabPage2.Controls.Add(HScrollBarBlue)
        TabPage2.Controls.Add(HScrollBarGreen)
        TabPage2.Controls.Add(HScrollBarRed)
        TabPage2.Controls.Add(GroupBox6)
        TabPage2.Location = New Point(4, 25)
        TabPage2.Name = "TabPage2"
        TabPage2.Size = New Size(1470, 542)
        TabPage2.TabIndex = 3
        TabPage2.Text = "RGB control"
        TabPage2.UseVisualStyleBackColor = True
        ' 
        ' GroupBox28
        ' 
        GroupBox28.Controls.Add(GroupBox42)
        GroupBox28.Controls.Add(GroupBox43)
        GroupBox28.Controls.Add(GroupBox41)
        GroupBox28.Controls.Add(GroupBox40)
        GroupBox28.Controls.Add(GroupBox39)
        GroupBox28.Controls.Add(GroupBox38)
        GroupBox28.Controls.Add(GroupBox37)
        GroupBox28.Controls.Add(GroupBox36)
        GroupBox28.Controls.Add(GroupBox35)
        GroupBox28.Controls.Add(GroupBox34)
        GroupBox28.Controls.Add(GroupBox33)
        GroupBox28.Controls.Add(GroupBox32)
        GroupBox28.Controls.Add(GroupBox31)
        GroupBox28.Controls.Add(GroupBox30)
        GroupBox28.Controls.Add(GroupBox29)
        GroupBox28.Location = New Point(808, 31)
        GroupBox28.Name = "GroupBox28"
        GroupBox28.Size = New Size(638, 435)
        GroupBox28.TabIndex = 7
        GroupBox28.TabStop = False
        GroupBox28.Text = "LED RGB values:"
        ' 
        ' GroupBox42
        ' 
        GroupBox42.Controls.Add(Label105)
        GroupBox42.Controls.Add(Label106)
        GroupBox42.Controls.Add(Label107)
        GroupBox42.Location = New Point(384, 312)
        GroupBox42.Name = "GroupBox42"
        GroupBox42.Size = New Size(119, 87)
        GroupBox42.TabIndex = 15
        GroupBox42.TabStop = False
        GroupBox42.Text = "LED 1"
        ' 
        ' Label105
        ' 
        Label105.AutoSize = True
        Label105.Location = New Point(6, 61)
        Label105.Name = "Label105"
        Label105.Size = New Size(37, 16)
        Label105.TabIndex = 2
        Label105.Text = "Blue:"
        ' 
        ' Label106
        ' 
        Label106.AutoSize = True
        Label106.Location = New Point(6, 40)
        Label106.Name = "Label106"
        Label106.Size = New Size(47, 16)
        Label106.TabIndex = 1
        Label106.Text = "Green:"
        ' 
        ' Label107
        ' 
        Label107.AutoSize = True
        Label107.Location = New Point(6, 18)
        Label107.Name = "Label107"
        Label107.Size = New Size(36, 16)
        Label107.TabIndex = 0
        Label107.Text = "Red:"
        ' 
        ' GroupBox43
        ' 
        GroupBox43.Controls.Add(Label108)
        GroupBox43.Controls.Add(Label109)
        GroupBox43.Controls.Add(Label110)
        GroupBox43.Location = New Point(509, 312)
        GroupBox43.Name = "GroupBox43"
        GroupBox43.Size = New Size(119, 87)
        GroupBox43.TabIndex = 15
        GroupBox43.TabStop = False
        GroupBox43.Text = "LED 1"
        ' 
        ' Label108
        ' 
        Label108.AutoSize = True
        Label108.Location = New Point(6, 61)
        Label108.Name = "Label108"
        Label108.Size = New Size(37, 16)
        Label108.TabIndex = 2
        Label108.Text = "Blue:"
        ' 
        ' Label109
        ' 
        Label109.AutoSize = True
        Label109.Location = New Point(6, 40)
        Label109.Name = "Label109"
        Label109.Size = New Size(47, 16)
        Label109.TabIndex = 1
        Label109.Text = "Green:"
        ' 
        ' Label110
        ' 
        Label110.AutoSize = True
        Label110.Location = New Point(6, 18)
        Label110.Name = "Label110"
        Label110.Size = New Size(36, 16)
        Label110.TabIndex = 0
        Label110.Text = "Red:"
        ' 
        ' GroupBox41
        ' 
        GroupBox41.Controls.Add(Label102)
        GroupBox41.Controls.Add(Label103)
        GroupBox41.Controls.Add(Label104)
        GroupBox41.Location = New Point(259, 312)
        GroupBox41.Name = "GroupBox41"
        GroupBox41.Size = New Size(119, 87)
        GroupBox41.TabIndex = 14
        GroupBox41.TabStop = False
        GroupBox41.Text = "LED 1"
        ' 
        ' Label102
        ' 
        Label102.AutoSize = True
        Label102.Location = New Point(6, 61)
        Label102.Name = "Label102"
        Label102.Size = New Size(37, 16)
        Label102.TabIndex = 2
        Label102.Text = "Blue:"
        ' 
        ' Label103
        ' 
        Label103.AutoSize = True
        Label103.Location = New Point(6, 40)
        Label103.Name = "Label103"
        Label103.Size = New Size(47, 16)
        Label103.TabIndex = 1
        Label103.Text = "Green:"
        ' 
        ' Label104
        ' 
        Label104.AutoSize = True
        Label104.Location = New Point(6, 18)
        Label104.Name = "Label104"
        Label104.Size = New Size(36, 16)
        Label104.TabIndex = 0
        Label104.Text = "Red:"
        ' 
        ' GroupBox40
        ' 
        GroupBox40.Controls.Add(Label99)
        GroupBox40.Controls.Add(Label100)
        GroupBox40.Controls.Add(Label101)
        GroupBox40.Location = New Point(131, 312)
        GroupBox40.Name = "GroupBox40"
        GroupBox40.Size = New Size(119, 87)
        GroupBox40.TabIndex = 13
        GroupBox40.TabStop = False
        GroupBox40.Text = "LED 1"
        ' 
        ' Label99
        ' 
        Label99.AutoSize = True
        Label99.Location = New Point(6, 61)
        Label99.Name = "Label99"
        Label99.Size = New Size(37, 16)
        Label99.TabIndex = 2
        Label99.Text = "Blue:"
        ' 
        ' Label100
        ' 
        Label100.AutoSize = True
        Label100.Location = New Point(6, 40)
        Label100.Name = "Label100"
        Label100.Size = New Size(47, 16)
        Label100.TabIndex = 1
        Label100.Text = "Green:"
        ' 
        ' Label101
        ' 
        Label101.AutoSize = True
        Label101.Location = New Point(6, 18)
        Label101.Name = "Label101"
        Label101.Size = New Size(36, 16)
        Label101.TabIndex = 0
        Label101.Text = "Red:"
        ' 
        ' GroupBox39
        ' 
        GroupBox39.Controls.Add(Label96)
        GroupBox39.Controls.Add(Label97)
        GroupBox39.Controls.Add(Label98)
        GroupBox39.Location = New Point(6, 312)
        GroupBox39.Name = "GroupBox39"
        GroupBox39.Size = New Size(119, 87)
        GroupBox39.TabIndex = 12
        GroupBox39.TabStop = False
        GroupBox39.Text = "LED 1"
        ' 
        ' Label96
        ' 
        Label96.AutoSize = True
        Label96.Location = New Point(6, 61)
        Label96.Name = "Label96"
        Label96.Size = New Size(37, 16)
        Label96.TabIndex = 2
        Label96.Text = "Blue:"
        ' 
        ' Label97
        ' 
        Label97.AutoSize = True
        Label97.Location = New Point(6, 40)
        Label97.Name = "Label97"
        Label97.Size = New Size(47, 16)
        Label97.TabIndex = 1
        Label97.Text = "Green:"
        ' 
        ' Label98
        ' 
        Label98.AutoSize = True
        Label98.Location = New Point(6, 18)
        Label98.Name = "Label98"
        Label98.Size = New Size(36, 16)
        Label98.TabIndex = 0
        Label98.Text = "Red:"
        ' 
        ' GroupBox38
        ' 
        GroupBox38.Controls.Add(Label93)
        GroupBox38.Controls.Add(Label94)
        GroupBox38.Controls.Add(Label95)
        GroupBox38.Location = New Point(509, 154)
        GroupBox38.Name = "GroupBox38"
        GroupBox38.Size = New Size(119, 87)
        GroupBox38.TabIndex = 11
        GroupBox38.TabStop = False
        GroupBox38.Text = "LED 1"
        ' 
        ' Label93
        ' 
        Label93.AutoSize = True
        Label93.Location = New Point(6, 61)
        Label93.Name = "Label93"
        Label93.Size = New Size(37, 16)
        Label93.TabIndex = 2
        Label93.Text = "Blue:"
        ' 
        ' Label94
        ' 
        Label94.AutoSize = True
        Label94.Location = New Point(6, 40)
        Label94.Name = "Label94"
        Label94.Size = New Size(47, 16)
        Label94.TabIndex = 1
        Label94.Text = "Green:"
        ' 
        ' Label95
        ' 
        Label95.AutoSize = True
        Label95.Location = New Point(6, 18)
        Label95.Name = "Label95"
        Label95.Size = New Size(36, 16)
        Label95.TabIndex = 0
        Label95.Text = "Red:"
        ' 
        ' GroupBox37
        ' 
        GroupBox37.Controls.Add(Label90)
        GroupBox37.Controls.Add(Label91)
        GroupBox37.Controls.Add(Label92)
        GroupBox37.Location = New Point(384, 154)
        GroupBox37.Name = "GroupBox37"
        GroupBox37.Size = New Size(119, 87)
        GroupBox37.TabIndex = 10
        GroupBox37.TabStop = False
        GroupBox37.Text = "LED 1"
        ' 
        ' Label90
        ' 
        Label90.AutoSize = True
        Label90.Location = New Point(6, 61)
        Label90.Name = "Label90"
        Label90.Size = New Size(37, 16)
        Label90.TabIndex = 2
        Label90.Text = "Blue:"
        ' 
        ' Label91
        ' 
        Label91.AutoSize = True
        Label91.Location = New Point(6, 40)
        Label91.Name = "Label91"
        Label91.Size = New Size(47, 16)
        Label91.TabIndex = 1
        Label91.Text = "Green:"
        ' 
        ' Label92
        ' 
        Label92.AutoSize = True
        Label92.Location = New Point(6, 18)
        Label92.Name = "Label92"
        Label92.Size = New Size(36, 16)
        Label92.TabIndex = 0
        Label92.Text = "Red:"
        ' 
        ' GroupBox36
        ' 
        GroupBox36.Controls.Add(Label87)
        GroupBox36.Controls.Add(Label88)
        GroupBox36.Controls.Add(Label89)
        GroupBox36.Location = New Point(259, 154)
        GroupBox36.Name = "GroupBox36"
        GroupBox36.Size = New Size(119, 87)
        GroupBox36.TabIndex = 9
        GroupBox36.TabStop = False
        GroupBox36.Text = "LED 1"
        ' 
        ' Label87
        ' 
        Label87.AutoSize = True
        Label87.Location = New Point(6, 61)
        Label87.Name = "Label87"
        Label87.Size = New Size(37, 16)
        Label87.TabIndex = 2
        Label87.Text = "Blue:"
        ' 
        ' Label88
        ' 
        Label88.AutoSize = True
        Label88.Location = New Point(6, 40)
        Label88.Name = "Label88"
        Label88.Size = New Size(47, 16)
        Label88.TabIndex = 1
        Label88.Text = "Green:"
        ' 
        ' Label89
        ' 
        Label89.AutoSize = True
        Label89.Location = New Point(6, 18)
        Label89.Name = "Label89"
        Label89.Size = New Size(36, 16)
        Label89.TabIndex = 0
        Label89.Text = "Red:"
        ' 
        ' GroupBox35
        ' 
        GroupBox35.Controls.Add(Label84)
        GroupBox35.Controls.Add(Label85)
        GroupBox35.Controls.Add(Label86)
        GroupBox35.Location = New Point(131, 154)
        GroupBox35.Name = "GroupBox35"
        GroupBox35.Size = New Size(119, 87)
        GroupBox35.TabIndex = 8
        GroupBox35.TabStop = False
        GroupBox35.Text = "LED 1"
        ' 
        ' Label84
        ' 
        Label84.AutoSize = True
        Label84.Location = New Point(6, 61)
        Label84.Name = "Label84"
        Label84.Size = New Size(37, 16)
        Label84.TabIndex = 2
        Label84.Text = "Blue:"
        ' 
        ' Label85
        ' 
        Label85.AutoSize = True
        Label85.Location = New Point(6, 40)
        Label85.Name = "Label85"
        Label85.Size = New Size(47, 16)
        Label85.TabIndex = 1
        Label85.Text = "Green:"
        ' 
        ' Label86
        ' 
        Label86.AutoSize = True
        Label86.Location = New Point(6, 18)
        Label86.Name = "Label86"
        Label86.Size = New Size(36, 16)
        Label86.TabIndex = 0
        Label86.Text = "Red:"
        ' 
        ' GroupBox34
        ' 
        GroupBox34.Controls.Add(Label81)
        GroupBox34.Controls.Add(Label82)
        GroupBox34.Controls.Add(Label83)
        GroupBox34.Location = New Point(6, 154)
        GroupBox34.Name = "GroupBox34"
        GroupBox34.Size = New Size(119, 87)
        GroupBox34.TabIndex = 7
        GroupBox34.TabStop = False
        GroupBox34.Text = "LED 1"
        ' 
        ' Label81
        ' 
        Label81.AutoSize = True
        Label81.Location = New Point(6, 61)
        Label81.Name = "Label81"
        Label81.Size = New Size(37, 16)
        Label81.TabIndex = 2
        Label81.Text = "Blue:"
        ' 
        ' Label82
        ' 
        Label82.AutoSize = True
        Label82.Location = New Point(6, 40)
        Label82.Name = "Label82"
        Label82.Size = New Size(47, 16)
        Label82.TabIndex = 1
        Label82.Text = "Green:"
        ' 
        ' Label83
        ' 
        Label83.AutoSize = True
        Label83.Location = New Point(6, 18)
        Label83.Name = "Label83"
        Label83.Size = New Size(36, 16)
        Label83.TabIndex = 0
        Label83.Text = "Red:"
        ' 
        ' GroupBox33
        ' 
        GroupBox33.Controls.Add(Label78)
        GroupBox33.Controls.Add(Label79)
        GroupBox33.Controls.Add(Label80)
        GroupBox33.Location = New Point(509, 21)
        GroupBox33.Name = "GroupBox33"
        GroupBox33.Size = New Size(119, 87)
        GroupBox33.TabIndex = 6
        GroupBox33.TabStop = False
        GroupBox33.Text = "LED 1"
        ' 
        ' Label78
        ' 
        Label78.AutoSize = True
        Label78.Location = New Point(6, 61)
        Label78.Name = "Label78"
        Label78.Size = New Size(37, 16)
        Label78.TabIndex = 2
        Label78.Text = "Blue:"
        ' 
        ' Label79
        ' 
        Label79.AutoSize = True
        Label79.Location = New Point(6, 40)
        Label79.Name = "Label79"
        Label79.Size = New Size(47, 16)
        Label79.TabIndex = 1
        Label79.Text = "Green:"
        ' 
        ' Label80
        ' 
        Label80.AutoSize = True
        Label80.Location = New Point(6, 18)
        Label80.Name = "Label80"
        Label80.Size = New Size(36, 16)
        Label80.TabIndex = 0
        Label80.Text = "Red:"
        ' 
        ' GroupBox32
        ' 
        GroupBox32.Controls.Add(Label75)
        GroupBox32.Controls.Add(Label76)
        GroupBox32.Controls.Add(Label77)
        GroupBox32.Location = New Point(384, 21)
        GroupBox32.Name = "GroupBox32"
        GroupBox32.Size = New Size(119, 87)
        GroupBox32.TabIndex = 5
        GroupBox32.TabStop = False
        GroupBox32.Text = "LED 1"
        ' 
        ' Label75
        ' 
        Label75.AutoSize = True
        Label75.Location = New Point(6, 61)
        Label75.Name = "Label75"
        Label75.Size = New Size(37, 16)
        Label75.TabIndex = 2
        Label75.Text = "Blue:"
        ' 
        ' Label76
        ' 
        Label76.AutoSize = True
        Label76.Location = New Point(6, 40)
        Label76.Name = "Label76"
        Label76.Size = New Size(47, 16)
        Label76.TabIndex = 1
        Label76.Text = "Green:"
        ' 
        ' Label77
        ' 
        Label77.AutoSize = True
        Label77.Location = New Point(6, 18)
        Label77.Name = "Label77"
        Label77.Size = New Size(36, 16)
        Label77.TabIndex = 0
        Label77.Text = "Red:"
        ' 
        ' GroupBox31
        ' 
        GroupBox31.Controls.Add(Label72)
        GroupBox31.Controls.Add(Label73)
        GroupBox31.Controls.Add(Label74)
        GroupBox31.Location = New Point(259, 21)
        GroupBox31.Name = "GroupBox31"
        GroupBox31.Size = New Size(119, 87)
        GroupBox31.TabIndex = 4
        GroupBox31.TabStop = False
        GroupBox31.Text = "LED 1"
        ' 
        ' Label72
        ' 
        Label72.AutoSize = True
        Label72.Location = New Point(6, 61)
        Label72.Name = "Label72"
        Label72.Size = New Size(37, 16)
        Label72.TabIndex = 2
        Label72.Text = "Blue:"
        ' 
        ' Label73
        ' 
        Label73.AutoSize = True
        Label73.Location = New Point(6, 40)
        Label73.Name = "Label73"
        Label73.Size = New Size(47, 16)
        Label73.TabIndex = 1
        Label73.Text = "Green:"
        ' 
        ' Label74
        ' 
        Label74.AutoSize = True
        Label74.Location = New Point(6, 18)
        Label74.Name = "Label74"
        Label74.Size = New Size(36, 16)
        Label74.TabIndex = 0
        Label74.Text = "Red:"
        ' 
        ' GroupBox30
        ' 
        GroupBox30.Controls.Add(Label33)
        GroupBox30.Controls.Add(Label34)
        GroupBox30.Controls.Add(Label66)
        GroupBox30.Location = New Point(131, 21)
        GroupBox30.Name = "GroupBox30"
        GroupBox30.Size = New Size(119, 87)
        GroupBox30.TabIndex = 3
        GroupBox30.TabStop = False
        GroupBox30.Text = "LED 1"
        ' 
        ' Label33
        ' 
        Label33.AutoSize = True
        Label33.Location = New Point(6, 61)
        Label33.Name = "Label33"
        Label33.Size = New Size(37, 16)
        Label33.TabIndex = 2
        Label33.Text = "Blue:"
        ' 
        ' Label34
        ' 
        Label34.AutoSize = True
        Label34.Location = New Point(6, 40)
        Label34.Name = "Label34"
        Label34.Size = New Size(47, 16)
        Label34.TabIndex = 1
        Label34.Text = "Green:"
        ' 
        ' Label66
        ' 
        Label66.AutoSize = True
        Label66.Location = New Point(6, 18)
        Label66.Name = "Label66"
        Label66.Size = New Size(36, 16)
        Label66.TabIndex = 0
        Label66.Text = "Red:"
        ' 
        ' GroupBox29
        ' 
        GroupBox29.Controls.Add(Label32)
        GroupBox29.Controls.Add(Label31)
        GroupBox29.Controls.Add(Label30)
        GroupBox29.Location = New Point(6, 21)
        GroupBox29.Name = "GroupBox29"
        GroupBox29.Size = New Size(119, 87)
        GroupBox29.TabIndex = 0
        GroupBox29.TabStop = False
        GroupBox29.Text = "LED 1"
        ' 
        ' Label32
        ' 
        Label32.AutoSize = True
        Label32.Location = New Point(6, 61)
        Label32.Name = "Label32"
        Label32.Size = New Size(37, 16)
        Label32.TabIndex = 2
        Label32.Text = "Blue:"
        ' 
        ' Label31
        ' 
        Label31.AutoSize = True
        Label31.Location = New Point(6, 40)
        Label31.Name = "Label31"
        Label31.Size = New Size(47, 16)
        Label31.TabIndex = 1
        Label31.Text = "Green:"
        ' 
        ' Label30
        ' 
        Label30.AutoSize = True
        Label30.Location = New Point(6, 18)
        Label30.Name = "Label30"
        Label30.Size = New Size(36, 16)
        Label30.TabIndex = 0
        Label30.Text = "Red:"
        ' 
        ' Label29
        ' 
        Label29.AutoSize = True
        Label29.Location = New Point(733, 437)
        Label29.Name = "Label29"
        Label29.Size = New Size(34, 16)
        Label29.TabIndex = 6
        Label29.Text = "Blue"
        ' 
        ' Label28
        ' 
        Label28.AutoSize = True
        Label28.Location = New Point(733, 380)
        Label28.Name = "Label28"
        Label28.Size = New Size(44, 16)
        Label28.TabIndex = 5
        Label28.Text = "Green"
        ' 
        ' Label26
        ' 
        Label26.AutoSize = True
        Label26.Location = New Point(729, 330)
        Label26.Name = "Label26"
        Label26.Size = New Size(33, 16)
        Label26.TabIndex = 4
        Label26.Text = "Red"
        ' 
        ' HScrollBarBlue
        ' 
        HScrollBarBlue.LargeChange = 1
        HScrollBarBlue.Location = New Point(36, 423)
        HScrollBarBlue.Maximum = 255
        HScrollBarBlue.Name = "HScrollBarBlue"
        HScrollBarBlue.Size = New Size(690, 43)
        HScrollBarBlue.TabIndex = 3
        ' 
        ' HScrollBarGreen
        ' 
        HScrollBarGreen.LargeChange = 1
        HScrollBarGreen.Location = New Point(36, 366)
        HScrollBarGreen.Maximum = 255
        HScrollBarGreen.Name = "HScrollBarGreen"
        HScrollBarGreen.Size = New Size(690, 43)
        HScrollBarGreen.TabIndex = 2
        ' 
        ' HScrollBarRed
        ' 
        HScrollBarRed.LargeChange = 1
        HScrollBarRed.Location = New Point(36, 312)
        HScrollBarRed.Maximum = 255
        HScrollBarRed.Name = "HScrollBarRed"
        HScrollBarRed.Size = New Size(690, 43)
        HScrollBarRed.TabIndex = 1
        ' 
        ' GroupBox6
        ' 
        GroupBox6.BackColor = Color.Silver
        GroupBox6.Controls.Add(CheckBox13)
        GroupBox6.Controls.Add(GroupBox27)
        GroupBox6.Controls.Add(CheckBox10)
        GroupBox6.Controls.Add(GroupBox26)
        GroupBox6.Controls.Add(CheckBox7)
        GroupBox6.Controls.Add(GroupBox25)
        GroupBox6.Controls.Add(CheckBox4)
        GroupBox6.Controls.Add(GroupBox24)
        GroupBox6.Controls.Add(CheckBox3)
        GroupBox6.Controls.Add(GroupBox23)
        GroupBox6.Location = New Point(36, 31)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New Size(690, 211)
        GroupBox6.TabIndex = 0
        GroupBox6.TabStop = False
        GroupBox6.Text = "CANkeyPad 5x1"
        ' 
        ' CheckBox13
        ' 
        CheckBox13.AutoSize = True
        CheckBox13.Location = New Point(589, 41)
        CheckBox13.Name = "CheckBox13"
        CheckBox13.Size = New Size(43, 20)
        CheckBox13.TabIndex = 10
        CheckBox13.Text = "15"
        CheckBox13.UseVisualStyleBackColor = True
        ' 
        ' GroupBox27
        ' 
        GroupBox27.BackColor = Color.Gainsboro
        GroupBox27.Controls.Add(Label25)
        GroupBox27.Controls.Add(CheckBox14)
        GroupBox27.Controls.Add(CheckBox15)
        GroupBox27.Location = New Point(547, 89)
        GroupBox27.Name = "GroupBox27"
        GroupBox27.Size = New Size(100, 100)
        GroupBox27.TabIndex = 9
        GroupBox27.TabStop = False
        ' 
        ' Label25
        ' 
        Label25.AutoSize = True
        Label25.Font = New Font("Microsoft Sans Serif", 10.2F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label25.Location = New Point(38, 43)
        Label25.Name = "Label25"
        Label25.Size = New Size(19, 20)
        Label25.TabIndex = 3
        Label25.Text = "5"
        ' 
        ' CheckBox14
        ' 
        CheckBox14.AutoSize = True
        CheckBox14.Location = New Point(42, 11)
        CheckBox14.Name = "CheckBox14"
        CheckBox14.Size = New Size(43, 20)
        CheckBox14.TabIndex = 2
        CheckBox14.Text = "10"
        CheckBox14.UseVisualStyleBackColor = True
        ' 
        ' CheckBox15
        ' 
        CheckBox15.AutoSize = True
        CheckBox15.Location = New Point(42, 74)
        CheckBox15.Name = "CheckBox15"
        CheckBox15.Size = New Size(36, 20)
        CheckBox15.TabIndex = 0
        CheckBox15.Text = "5"
        CheckBox15.UseVisualStyleBackColor = True
        ' 
        ' CheckBox10
        ' 
        CheckBox10.AutoSize = True
        CheckBox10.Location = New Point(464, 41)
        CheckBox10.Name = "CheckBox10"
        CheckBox10.Size = New Size(43, 20)
        CheckBox10.TabIndex = 8
        CheckBox10.Text = "14"
        CheckBox10.UseVisualStyleBackColor = True
        ' 
        ' GroupBox26
        ' 
        GroupBox26.BackColor = Color.Gainsboro
        GroupBox26.Controls.Add(Label24)
        GroupBox26.Controls.Add(CheckBox11)
        GroupBox26.Controls.Add(CheckBox12)
        GroupBox26.Location = New Point(422, 89)
        GroupBox26.Name = "GroupBox26"
        GroupBox26.Size = New Size(100, 100)
        GroupBox26.TabIndex = 7
        GroupBox26.TabStop = False
        ' 
        ' Label24
        ' 
        Label24.AutoSize = True
        Label24.Font = New Font("Microsoft Sans Serif", 10.2F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label24.Location = New Point(38, 43)
        Label24.Name = "Label24"
        Label24.Size = New Size(19, 20)
        Label24.TabIndex = 3
        Label24.Text = "4"
        ' 
        ' CheckBox11
        ' 
        CheckBox11.AutoSize = True
        CheckBox11.Location = New Point(42, 11)
        CheckBox11.Name = "CheckBox11"
        CheckBox11.Size = New Size(36, 20)
        CheckBox11.TabIndex = 2
        CheckBox11.Text = "9"
        CheckBox11.UseVisualStyleBackColor = True
        ' 
        ' CheckBox12
        ' 
        CheckBox12.AutoSize = True
        CheckBox12.Location = New Point(42, 74)
        CheckBox12.Name = "CheckBox12"
        CheckBox12.Size = New Size(36, 20)
        CheckBox12.TabIndex = 0
        CheckBox12.Text = "4"
        CheckBox12.UseVisualStyleBackColor = True
        ' 
        ' CheckBox7
        ' 
        CheckBox7.AutoSize = True
        CheckBox7.Location = New Point(333, 41)
        CheckBox7.Name = "CheckBox7"
        CheckBox7.Size = New Size(43, 20)
        CheckBox7.TabIndex = 6
        CheckBox7.Text = "13"
        CheckBox7.UseVisualStyleBackColor = True
        ' 
        ' GroupBox25
        ' 
        GroupBox25.BackColor = Color.Gainsboro
        GroupBox25.Controls.Add(Label23)
        GroupBox25.Controls.Add(CheckBox8)
        GroupBox25.Controls.Add(CheckBox9)
        GroupBox25.Location = New Point(291, 89)
        GroupBox25.Name = "GroupBox25"
        GroupBox25.Size = New Size(100, 100)
        GroupBox25.TabIndex = 5
        GroupBox25.TabStop = False
        ' 
        ' Label23
        ' 
        Label23.AutoSize = True
        Label23.Font = New Font("Microsoft Sans Serif", 10.2F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label23.Location = New Point(38, 43)
        Label23.Name = "Label23"
        Label23.Size = New Size(19, 20)
        Label23.TabIndex = 3
        Label23.Text = "3"
        ' 
        ' CheckBox8
        ' 
        CheckBox8.AutoSize = True
        CheckBox8.Location = New Point(42, 11)
        CheckBox8.Name = "CheckBox8"
        CheckBox8.Size = New Size(36, 20)
        CheckBox8.TabIndex = 2
        CheckBox8.Text = "8"
        CheckBox8.UseVisualStyleBackColor = True
        ' 
        ' CheckBox9
        ' 
        CheckBox9.AutoSize = True
        CheckBox9.Location = New Point(42, 74)
        CheckBox9.Name = "CheckBox9"
        CheckBox9.Size = New Size(36, 20)
        CheckBox9.TabIndex = 0
        CheckBox9.Text = "3"
        CheckBox9.UseVisualStyleBackColor = True
        ' 
        ' CheckBox4
        ' 
        CheckBox4.AutoSize = True
        CheckBox4.Location = New Point(205, 41)
        CheckBox4.Name = "CheckBox4"
        CheckBox4.Size = New Size(43, 20)
        CheckBox4.TabIndex = 4
        CheckBox4.Text = "12"
        CheckBox4.UseVisualStyleBackColor = True
        ' 
        ' GroupBox24
        ' 
        GroupBox24.BackColor = Color.Gainsboro
        GroupBox24.Controls.Add(Label22)
        GroupBox24.Controls.Add(CheckBox5)
        GroupBox24.Controls.Add(CheckBox6)
        GroupBox24.Location = New Point(163, 89)
        GroupBox24.Name = "GroupBox24"
        GroupBox24.Size = New Size(100, 100)
        GroupBox24.TabIndex = 3
        GroupBox24.TabStop = False
        ' 
        ' Label22
        ' 
        Label22.AutoSize = True
        Label22.Font = New Font("Microsoft Sans Serif", 10.2F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label22.Location = New Point(38, 43)
        Label22.Name = "Label22"
        Label22.Size = New Size(19, 20)
        Label22.TabIndex = 3
        Label22.Text = "2"
        ' 
        ' CheckBox5
        ' 
        CheckBox5.AutoSize = True
        CheckBox5.Location = New Point(42, 11)
        CheckBox5.Name = "CheckBox5"
        CheckBox5.Size = New Size(36, 20)
        CheckBox5.TabIndex = 2
        CheckBox5.Text = "7"
        CheckBox5.UseVisualStyleBackColor = True
        ' 
        ' CheckBox6
        ' 
        CheckBox6.AutoSize = True
        CheckBox6.Font = New Font("Microsoft Sans Serif", 8.25F)
        CheckBox6.Location = New Point(42, 74)
        CheckBox6.Name = "CheckBox6"
        CheckBox6.Size = New Size(38, 21)
        CheckBox6.TabIndex = 0
        CheckBox6.Text = "2"
        CheckBox6.UseVisualStyleBackColor = True
        ' 
        ' CheckBox3
        ' 
        CheckBox3.AutoSize = True
        CheckBox3.Location = New Point(78, 41)
        CheckBox3.Name = "CheckBox3"
        CheckBox3.Size = New Size(43, 20)
        CheckBox3.TabIndex = 2
        CheckBox3.Text = "11"
        CheckBox3.UseVisualStyleBackColor = True
        ' 
        ' GroupBox23
        ' 
        GroupBox23.BackColor = Color.Gainsboro
        GroupBox23.Controls.Add(Label21)
        GroupBox23.Controls.Add(CheckBox2)
        GroupBox23.Controls.Add(CheckBox1)
        GroupBox23.Location = New Point(36, 89)
        GroupBox23.Name = "GroupBox23"
        GroupBox23.Size = New Size(100, 100)
        GroupBox23.TabIndex = 1
        GroupBox23.TabStop = False
        ' 
        ' Label21
        ' 
        Label21.AutoSize = True
        Label21.Font = New Font("Microsoft Sans Serif", 10.2F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label21.Location = New Point(38, 43)
        Label21.Name = "Label21"
        Label21.Size = New Size(19, 20)
        Label21.TabIndex = 3
        Label21.Text = "1"
        ' 
        ' CheckBox2
        ' 
        CheckBox2.AutoSize = True
        CheckBox2.Location = New Point(42, 11)
        CheckBox2.Name = "CheckBox2"
        CheckBox2.Size = New Size(36, 20)
        CheckBox2.TabIndex = 2
        CheckBox2.Text = "6"
        CheckBox2.UseVisualStyleBackColor = True
        ' 
        ' CheckBox1
        ' 
        CheckBox1.AutoSize = True
        CheckBox1.Location = New Point(42, 74)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New Size(36, 20)
        CheckBox1.TabIndex = 0
        CheckBox1.Text = "1"
        CheckBox1.UseVisualStyleBackColor = True
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(13, 22)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(134, 16)
        Label1.TabIndex = 0
        Label1.Text = "ECOM CAN interface:"
        ' 
        ' ComboBoxECOMselect
        ' 
        ComboBoxECOMselect.FormattingEnabled = True
        ComboBoxECOMselect.Location = New Point(167, 17)
        ComboBoxECOMselect.Margin = New Padding(4)
        ComboBoxECOMselect.Name = "ComboBoxECOMselect"
        ComboBoxECOMselect.Size = New Size(160, 24)
        ComboBoxECOMselect.TabIndex = 1
        ' 
        ' ButtonOpenCOMs
        ' 
        ButtonOpenCOMs.Location = New Point(16, 162)
        ButtonOpenCOMs.Margin = New Padding(4)
        ButtonOpenCOMs.Name = "ButtonOpenCOMs"
        ButtonOpenCOMs.Size = New Size(100, 28)
        ButtonOpenCOMs.TabIndex = 2
        ButtonOpenCOMs.Text = "Open COMs"
        ButtonOpenCOMs.UseVisualStyleBackColor = True
        ' 
        ' ButtonCloseCOMs
        ' 
        ButtonCloseCOMs.Enabled = False
        ButtonCloseCOMs.Location = New Point(16, 198)
        ButtonCloseCOMs.Margin = New Padding(4)
        ButtonCloseCOMs.Name = "ButtonCloseCOMs"
        ButtonCloseCOMs.Size = New Size(100, 28)
        ButtonCloseCOMs.TabIndex = 3
        ButtonCloseCOMs.Text = "Close COMs"
        ButtonCloseCOMs.UseVisualStyleBackColor = True
        ' 
        ' TabControlCANinterface
        ' 
        TabControlCANinterface.Controls.Add(TabPageECOMinterface)
        TabControlCANinterface.Controls.Add(TabPageWaveShareInterface)
        TabControlCANinterface.Location = New Point(12, 41)
        TabControlCANinterface.Name = "TabControlCANinterface"
        TabControlCANinterface.SelectedIndex = 0
        TabControlCANinterface.Size = New Size(470, 114)
        TabControlCANinterface.TabIndex = 8
        ' 
        ' TabPageECOMinterface
        ' 
        TabPageECOMinterface.Controls.Add(Label1)
        TabPageECOMinterface.Controls.Add(ComboBoxECOMselect)
        TabPageECOMinterface.Location = New Point(4, 25)
        TabPageECOMinterface.Name = "TabPageECOMinterface"
        TabPageECOMinterface.Padding = New Padding(3)
        TabPageECOMinterface.Size = New Size(462, 85)
        TabPageECOMinterface.TabIndex = 0
        TabPageECOMinterface.Text = "ECOM CAN Interface"
        TabPageECOMinterface.UseVisualStyleBackColor = True
        ' 
        ' TabPageWaveShareInterface
        ' 
        TabPageWaveShareInterface.Controls.Add(ButtonRefreshCOMportsWaveShare)
        TabPageWaveShareInterface.Controls.Add(ComboBoxCOMportsWaveShare)
        TabPageWaveShareInterface.Controls.Add(TextBoxcurrentCOMportWaveShare)
        TabPageWaveShareInterface.Controls.Add(Label27)
        TabPageWaveShareInterface.Controls.Add(Label35)
        TabPageWaveShareInterface.Location = New Point(4, 25)
        TabPageWaveShareInterface.Name = "TabPageWaveShareInterface"
        TabPageWaveShareInterface.Padding = New Padding(3)
        TabPageWaveShareInterface.Size = New Size(462, 85)
        TabPageWaveShareInterface.TabIndex = 1
        TabPageWaveShareInterface.Text = "WaveShare Can Interface"
        TabPageWaveShareInterface.UseVisualStyleBackColor = True
        ' 
        ' ButtonRefreshCOMportsWaveShare
        ' 
        ButtonRefreshCOMportsWaveShare.Location = New Point(326, 52)
        ButtonRefreshCOMportsWaveShare.Margin = New Padding(4)
        ButtonRefreshCOMportsWaveShare.Name = "ButtonRefreshCOMportsWaveShare"
        ButtonRefreshCOMportsWaveShare.Size = New Size(128, 25)
        ButtonRefreshCOMportsWaveShare.TabIndex = 40
        ButtonRefreshCOMportsWaveShare.Text = "Refresh"
        ButtonRefreshCOMportsWaveShare.UseVisualStyleBackColor = True
        ' 
        ' ComboBoxCOMportsWaveShare
        ' 
        ComboBoxCOMportsWaveShare.FormattingEnabled = True
        ComboBoxCOMportsWaveShare.Location = New Point(187, 52)
        ComboBoxCOMportsWaveShare.Margin = New Padding(4)
        ComboBoxCOMportsWaveShare.Name = "ComboBoxCOMportsWaveShare"
        ComboBoxCOMportsWaveShare.Size = New Size(124, 24)
        ComboBoxCOMportsWaveShare.TabIndex = 39
        ' 
        ' TextBoxcurrentCOMportWaveShare
        ' 
        TextBoxcurrentCOMportWaveShare.Location = New Point(187, 18)
        TextBoxcurrentCOMportWaveShare.Margin = New Padding(4)
        TextBoxcurrentCOMportWaveShare.Name = "TextBoxcurrentCOMportWaveShare"
        TextBoxcurrentCOMportWaveShare.Size = New Size(86, 22)
        TextBoxcurrentCOMportWaveShare.TabIndex = 38
        ' 
        ' Label27
        ' 
        Label27.AutoSize = True
        Label27.Location = New Point(33, 22)
        Label27.Margin = New Padding(4, 0, 4, 0)
        Label27.Name = "Label27"
        Label27.Size = New Size(111, 16)
        Label27.TabIndex = 37
        Label27.Text = "Current COM port:"
        ' 
        ' Label35
        ' 
        Label35.AutoSize = True
        Label35.Location = New Point(11, 57)
        Label35.Margin = New Padding(4, 0, 4, 0)
        Label35.Name = "Label35"
        Label35.Size = New Size(133, 16)
        Label35.TabIndex = 36
        Label35.Text = "Available COM ports:"
        ' 
        ' FormMain
        ' 
        AutoScaleDimensions = New SizeF(8F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1499, 813)
        Controls.Add(ButtonCloseCOMs)
        Controls.Add(GroupBox3)
        Controls.Add(TabControlCANinterface)
        Controls.Add(ButtonOpenCOMs)
        Controls.Add(TabControl1)
        Controls.Add(GroupBox2)
        Controls.Add(MenuStrip1)
        MainMenuStrip = MenuStrip1
        Margin = New Padding(3, 2, 3, 2)
        Name = "FormMain"
        Text = "CANkeyPad control demo V02.01"
        GroupBox3.ResumeLayout(False)
        GroupBox3.PerformLayout()
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        GroupBox2.ResumeLayout(False)
        GroupBox2.PerformLayout()
        TabControl1.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        GroupBox21.ResumeLayout(False)
        GroupBox21.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        GroupBox5.ResumeLayout(False)
        GroupBox5.PerformLayout()
        GroupBox4.ResumeLayout(False)
        GroupBox4.PerformLayout()
        TabPage2.ResumeLayout(False)
        TabPage2.PerformLayout()
        GroupBox28.ResumeLayout(False)
        GroupBox42.ResumeLayout(False)
        GroupBox42.PerformLayout()
        GroupBox43.ResumeLayout(False)
        GroupBox43.PerformLayout()
        GroupBox41.ResumeLayout(False)
        GroupBox41.PerformLayout()
        GroupBox40.ResumeLayout(False)
        GroupBox40.PerformLayout()
        GroupBox39.ResumeLayout(False)
        GroupBox39.PerformLayout()
        GroupBox38.ResumeLayout(False)
        GroupBox38.PerformLayout()
        GroupBox37.ResumeLayout(False)
        GroupBox37.PerformLayout()
        GroupBox36.ResumeLayout(False)
        GroupBox36.PerformLayout()
        GroupBox35.ResumeLayout(False)
        GroupBox35.PerformLayout()
        GroupBox34.ResumeLayout(False)
        GroupBox34.PerformLayout()
        GroupBox33.ResumeLayout(False)
        GroupBox33.PerformLayout()
        GroupBox32.ResumeLayout(False)
        GroupBox32.PerformLayout()
        GroupBox31.ResumeLayout(False)
        GroupBox31.PerformLayout()
        GroupBox30.ResumeLayout(False)
        GroupBox30.PerformLayout()
        GroupBox29.ResumeLayout(False)
        GroupBox29.PerformLayout()
        GroupBox6.ResumeLayout(False)
        GroupBox6.PerformLayout()
        GroupBox27.ResumeLayout(False)
        GroupBox27.PerformLayout()
        GroupBox26.ResumeLayout(False)
        GroupBox26.PerformLayout()
        GroupBox25.ResumeLayout(False)
        GroupBox25.PerformLayout()
        GroupBox24.ResumeLayout(False)
        GroupBox24.PerformLayout()
        GroupBox23.ResumeLayout(False)
        GroupBox23.PerformLayout()
        TabControlCANinterface.ResumeLayout(False)
        TabPageECOMinterface.ResumeLayout(False)
        TabPageECOMinterface.PerformLayout()
        TabPageWaveShareInterface.ResumeLayout(False)
        TabPageWaveShareInterface.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub
End Class
